Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.Viewer.Win

'家賃収入一覧（JK00_6.exe）
Public Class JK00Tests

    Private Shared syl As Integer

    '仕訳１件（dt は yyyymmdd、科目は４桁）
    Private Shared Sub Siwake(dt As Integer, kari As Integer, kasi As Integer, kingaku As Integer, tekiyou As String, aite As Integer)
        syl += 1
        ' Unlike JI00, the sub-account is split out: 5501 gives MKAMOKU 5501, KAMOKU 55 and HOJYO
        ' 1, while 1200 gives 12 and 0.
        Exec("INSERT INTO DAT_SIWAKE (KAIINN_NO,KAIINN_SNO,DENPYO_NEN,DENPYO_TUKI,DENPYO_HI,DENPYO_DATE,DENPYO_SYL,KARI_MKAMOKU_CD,KARI_KAMOKU_CD,KARI_HOJYO_CD,KASI_MKAMOKU_CD,KASI_KAMOKU_CD,KASI_HOJYO_CD,DENPYO_KINGAKU,DENPYO_TEKIYOU,AITESAKI_CD) VALUES (123,1,?,?,?,?,?,?,?,?,?,?,?,?,?,?)",
             dt \ 10000, dt \ 100 Mod 100, dt Mod 100, dt, syl, kari, kari \ 100, kari Mod 100, kasi, kasi \ 100, kasi Mod 100, kingaku, tekiyou, aite)
    End Sub

    Private Shared Sub Kamoku(mcd As Integer, name As String, zan As Integer, hojyo As Integer)
        ' HOJYO_CD is the last two digits of mcd; hojyo is stored in KAMOKU_HOJYO, and 5500 is the
        ' only account given 1.
        Exec("INSERT INTO MST_KAMOKU (KAIINN_NO,KAIINN_SNO,MKAMOKU_CD,KAMOKU_CD,HOJYO_CD,KAMOKU_NAME,KAMOKU_ZAN,KAMOKU_HOJYO,KAMOKU_KISYUZAN,KAMOKU_YOBI5) VALUES (123,1,?,?,?,?,?,?,0,0)",
             mcd, mcd \ 100, mcd Mod 100, name, zan, hojyo)
    End Sub

    Private Shared Sub Kasitukesaki(cd As Integer, name As String, bikou As String, kisyuzan As Integer)
        ' Every counterparty is registered under sub-account 5501, with its opening balance and
        ' room text.
        Exec("INSERT INTO MST_AITESAKI (KAIINN_NO,KAIINN_SNO,KAMOKU_CD,AITESAKI_CD,AITESAKI_NAME,KAMOKU_KISYUZAN,BIKOU) VALUES (123,1,5501,?,?,?,?)",
             cd, name, kisyuzan, bikou)
    End Sub

    '会員 123-1（2024年度、1月始まり）。家賃の補助科目 5501 に貸付先３人（田中は仕訳なし）
    Private Shared Sub AddBooks()
        NewDatabase()
        syl = 0
        Exec("INSERT INTO MST_KAIINN (KAIINN_NO,KAIINN_SNO,KAIINN_DIV,KAIINN_OUT,KAIINN_NAME,KAIINN_SYOUGOU,KAIINN_NEN,KAIINN_KISYUBI,KAIINN_ZEIKUBUN) VALUES (123,1,0,1,'青葉太郎','青葉商店',2024,101,0)")
        Kamoku(1100, "現金", 0, 0)
        Kamoku(1200, "普通預金", 0, 0)
        Kamoku(3500, "預り保証金", 1, 0)
        Kamoku(5500, "不動産収入", 1, 1)
        Kamoku(5501, "アパートＡ", 1, 0)
        Kamoku(5600, "礼金", 1, 0)
        Kasitukesaki(1, "山田一郎", "101号室", 100000)
        Kasitukesaki(2, "鈴木花子", "102号室", 0)
        Kasitukesaki(3, "田中三郎", "103号室", 0)
        ' Yamada: 80000 in January, 80000 in February and a 10000 refund debited to 5501 in March,
        ' giving rent of 150000 for 2024. Suzuki: 160000 key money, 160000 deposit and 70000 rent.
        ' The 2025 slip belongs only to the next year.
        Siwake(20240125, 1200, 5501, 80000, "1月分家賃", 1)
        Siwake(20240225, 1200, 5501, 80000, "2月分家賃", 1)
        Siwake(20240110, 1100, 5600, 160000, "礼金", 2)
        Siwake(20240110, 1100, 3500, 160000, "保証金", 2)
        Siwake(20240131, 1100, 5501, 70000, "2月分家賃", 2)
        Siwake(20240315, 5501, 1100, 10000, "1月分返金", 1)
        Siwake(20250125, 1200, 5501, 80000, "1月分家賃", 1)
    End Sub

    Private Shared Function OpenForm() As Form
        Dim frm = DefaultForm(GetType(JK00.frmJK00).Assembly, "frmJK00")
        ShowForm(frm)
        Return frm
    End Function

    Private Shared Sub Choose(frm As Form, opt As String)
        ' Checking a radio button is how each test picks the report type before previewing.
        CType(Field(frm, opt), RadioButton).Checked = True
    End Sub

    Private Shared Function Texts(pages As List(Of Page)) As List(Of String)
        ' Texts of all pages are flattened in page order, so IndexOf reflects printed order.
        Return pages.SelectMany(Function(p) p.Texts).Select(Function(t) t.Text).ToList()
    End Function

    'REP_09 の行（貸付先,月,日,科目,摘要の月,相手科目,金額,摘要月）を番号順に
    Private Shared Function Rows09() As List(Of String)
        ' Null columns become empty text, which shows as an empty TEKIYOU_NAME for key money and
        ' deposit rows.
        Return Query("SELECT * FROM REP_09 ORDER BY SYLAL_NO").Rows.Cast(Of DataRow)().
            Select(Function(r) String.Join(",", r("AITESAKI_NAME"), r("DENPYO_TUKI"), r("DENPYO_HI"), r("KAMOKU"), r("TEKIYOU_NAME"), r("AITE_NAME"), r("NYUUKIN"), r("TEKIYOU_TUKI"))).ToList()
    End Function

    'REP_092 の行（氏名,住所,賃貸料,礼金,保証金,KFLG）を番号順に
    Private Shared Function Rows092() As List(Of String)
        Return Query("SELECT * FROM REP_092 ORDER BY SYLAL_NO").Rows.Cast(Of DataRow)().
            Select(Function(r) String.Join(",", r("AITESAKI_NAME"), r("JYUSYO"), r("TINTAI_NEN"), r("REIKIN"), r("HOSYOUKIN"), r("KFLG"))).ToList()
    End Function

    <Fact>
    Public Sub 貸付先別は貸付先ごとに入金と年間の合計を書きプレビューし印刷し_合計が求まらなければ空にする()
        AddBooks()
        OnUiThread(
            Sub()
                Dim frm = OpenForm()
                Assert.Equal("青色会計ソフトVer6.0<家賃収入一覧>", frm.Text)
                Dim pages = Preview(frm, "cmdPrev")

                '家賃は摘要の〇月分、借方の返金はマイナス。礼金・保証金は摘要なし（月 0）
                Assert.Equal({"山田一郎,1,25,アパートＡ,1月分,普通預金,80000,1",
                              "山田一郎,2,25,アパートＡ,2月分,普通預金,80000,2",
                              "山田一郎,3,15,アパートＡ,1月分,現金,-10000,1",
                              "鈴木花子,1,10,礼金,,現金,160000,0",
                              "鈴木花子,1,10,預り保証金,,現金,160000,0",
                              "鈴木花子,1,31,アパートＡ,2月分,現金,70000,2"}, Rows09())

                ' Yamada's rent is 80000 + 80000 - 10000 = 150000, and his deposit is the 100000
                ' opening balance.
                Dim t = Texts(pages)
                '山田：賃貸料 150,000、保証金の期首残高 100,000。鈴木：賃貸料 70,000、礼金・保証金 160,000
                For Each s In {"貸付先別管理台帳", "青葉商店", "山田一郎", "鈴木花子", "アパートＡ　1月分", "80,000", "-10,000", "150,000", "100,000", "70,000", "160,000"}
                    Assert.Contains(s, t)
                Next

                Dim before = PrintedCount()
                ' Printing returns no pages but must add exactly as many printed pages as the
                ' preview had.
                Assert.Null(Preview(frm, "cmdPrint"))
                Assert.Equal(before + pages.Count, PrintedCount())

                '礼金の科目の無い会員では貸付先の合計が求まらず、合計欄は空のまま
                Exec("DELETE FROM MST_KAMOKU WHERE MKAMOKU_CD = 5600")
                ' Without the 5600 account the total field must not show its design-time text
                ' Label10.
                Assert.DoesNotContain("Label10", Texts(Preview(frm, "cmdPrev")))
                frm.Dispose()
            End Sub)
    End Sub

    <Fact>
    Public Sub 月別は摘要の月ごとに貸付先の入金を並べる()
        AddBooks()
        OnUiThread(
            Sub()
                Dim frm = OpenForm()
                Choose(frm, "optTukibetu")
                Dim pages = Preview(frm, "cmdPrev")

                '礼金・保証金の仕訳は入らない
                Assert.Equal({"山田一郎,1,25,アパートＡ,1月分,普通預金,80000,1",
                              "山田一郎,2,25,アパートＡ,2月分,普通預金,80000,2",
                              "鈴木花子,1,31,アパートＡ,2月分,現金,70000,2",
                              "山田一郎,3,15,アパートＡ,1月分,現金,-10000,1"}, Rows09())
                Dim t = Texts(pages)
                For Each s In {"月別管理台帳", "アパートＡ", "1月分", "2月分", "山田一郎", "鈴木花子", "-10,000"}
                    Assert.Contains(s, t)
                Next
                '１月分（山田の入金と返金）の後に２月分（鈴木の入金）
                Assert.True(t.IndexOf("-10,000") < t.IndexOf("2月分"))
                Assert.True(t.IndexOf("2月分") < t.IndexOf("鈴木花子"))
                frm.Dispose()
            End Sub)
    End Sub

    <Fact>
    Public Sub 内訳は貸付先ごとの年額と合計を書き次年は前年の保証金を繰り越し_書けなければ出力しない()
        AddBooks()
        OnUiThread(
            Sub()
                Dim frm = OpenForm()
                Choose(frm, "optUtiwake")
                Dim pages = Preview(frm, "cmdPrev")

                '田中は仕訳も保証金も無いので出ない。合計行は KFLG 1
                Assert.Equal({"山田一郎,101号室,150000,0,100000,0",
                              "鈴木花子,102号室,70000,160000,160000,0",
                              ",,220000,160000,260000,1"}, Rows092())
                Dim t = Texts(pages)
                For Each s In {"不動産所得の収入の内訳", "青葉太郎", "山田一郎", "101号室", "150,000", "220,000", "260,000", "計"}
                    Assert.Contains(s, t)
                Next
                Assert.DoesNotContain("田中三郎", t)

                ' Index 1 is the following year, 2025. Only the 2025 slip counts as rent, giving
                ' Yamada 80000, while both deposits carry over unchanged.
                CType(Field(frm, "cmbTaisyouNen"), ComboBox).SelectedIndex = 1
                Assert.Contains("2025", Texts(Preview(frm, "cmdPrev")))
                Assert.Equal({"山田一郎,101号室,80000,0,100000,0",
                              "鈴木花子,102号室,0,0,160000,0",
                              ",,80000,0,260000,1"}, Rows092())

                '合計行が書けなければ、書いた関数のメッセージだけが出て何も出力されず、次の出力は妨げない
                Exec("CREATE TRIGGER ng BEFORE INSERT ON REP_092 WHEN NEW.KFLG = 1 BEGIN SELECT RAISE(ABORT, '合計行を書けません'); END")
                Dim pages2 As List(Of Page) = Nothing
                Dim said = Messages(Sub() pages2 = Preview(frm, "cmdPrev"))
                Assert.Single(said)
                Assert.Contains("合計行を書けません", said(0))
                Assert.Null(pages2)
                Assert.Empty(Rows092())
                Exec("DROP TRIGGER ng")
                ' After the trigger is dropped the same form previews again, so the failure leaves
                ' no state behind.
                Assert.NotNull(Preview(frm, "cmdPrev"))
                frm.Dispose()
            End Sub)
    End Sub

    <Fact>
    Public Sub 次年は翌年の仕訳だけを翌年の見出しで書き_仕訳が無ければ印字対象なしと出し_空の補助科目の次も見る()
        AddBooks()
        ' A 30000 debit to the deposit account for Yamada in 2024, so his 2025 opening deposit is
        ' 100000 - 30000 = 70000.
        Siwake(20240320, 3500, 1100, 30000, "", 1)
        OnUiThread(
            Sub()
                Dim frm = OpenForm()
                CType(Field(frm, "cmbTaisyouNen"), ComboBox).SelectedIndex = 1
                '山田の保証金の期首残高は 100,000 から 2024年に返した 30,000 を引いて繰り越す
                Assert.Equal({"2025", "70,000"}, Texts(Preview(frm, "cmdPrev")).Intersect({"2025", "70,000", "100,000"}))
                Assert.Equal({"山田一郎,1,25,アパートＡ,1月分,普通預金,80000,1"}, Rows09())

                ' With every slip deleted, both report types must say there is no data, return no
                ' pages and leave REP_09 empty.
                Exec("DELETE FROM DAT_SIWAKE")
                For Each opt In {"optKasituke", "optTukibetu"}
                    Choose(frm, opt)
                    Dim pages As List(Of Page) = Nothing
                    Assert.Equal({"印字対象データはありません。"}, Messages(Sub() pages = Preview(frm, "cmdPrev")))
                    Assert.Null(pages)
                    Assert.Empty(Rows09())
                Next

                '最初の家賃の補助科目（アパートＡ）が空でも、次の補助科目の貸付先は出る
                Kamoku(5502, "アパートＢ", 1, 0)
                Exec("INSERT INTO MST_AITESAKI (KAIINN_NO,KAIINN_SNO,KAMOKU_CD,AITESAKI_CD,AITESAKI_NAME,KAMOKU_KISYUZAN,BIKOU) VALUES (123,1,5502,9,'佐藤四郎',0,'201号室')")
                ' The year is still 2025 and 5501 now has no slips, so any output must come from
                ' the second sub-account, 5502.
                Siwake(20250125, 1200, 5502, 50000, "1月分家賃", 9)
                For Each opt In {"optKasituke", "optTukibetu"}
                    Choose(frm, opt)
                    ' An empty message list means the preview ran without any message.
                    Assert.Empty(Messages(Sub() Preview(frm, "cmdPrev")))
                    Assert.Equal({"佐藤四郎,1,25,アパートＢ,1月分,普通預金,50000,1"}, Rows09())
                Next
                frm.Dispose()
            End Sub)
    End Sub

    <Fact>
    Public Sub 枝番が空なら出力しない()
        AddBooks()
        OnUiThread(
            Sub()
                Dim frm = OpenForm()
                CType(Field(frm, "txtSNo"), TextBox).Text = ""
                Dim before = PrintedCount()
                ' An empty term number blocks both preview and print with the same single message.
                For Each btn In {"cmdPrev", "cmdPrint"}
                    Dim pages As List(Of Page) = Nothing
                    Assert.Equal({"枝番が指定されていません。"}, Messages(Sub() pages = Preview(frm, btn)))
                    Assert.Null(pages)
                Next
                Assert.Empty(Rows09())
                ' No printed page may appear for either button.
                Assert.Equal(before, PrintedCount())
                frm.Dispose()
            End Sub)
    End Sub

End Class
