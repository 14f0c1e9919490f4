Imports System.Reflection

'仕訳入力（J300_6.exe）：開く・確定・日計表・保存・一日分のデータ削除
Public Class J300Tests

    '会員 1-1（2024年度、期首 1/1、出力区分 1、消費税 0）。現金の期首残高 10,000。
    '日計表の科目：入金欄 売上高 5501・家事消費 5502（並べない）・事業主借 5200、出金欄 消耗品費 5901・事業主貸 3200
    Private Shared Sub Seed()
        ' Every test here calls Seed before adding any journal rows, so all of them share this
        ' member, chart of accounts and tax categories.
        NewDatabase()
        Exec("Insert Into MST_KAIINN (KAIINN_NO,KAIINN_SNO,KAIINN_DIV,KAIINN_OUT,KAIINN_NAME,KAIINN_SYOUGOU,KAIINN_NEN,KAIINN_KISYUBI,KAIINN_ZEIKUBUN) Values (1,1,0,1,'青色太郎','青色商店',2024,101,0)")
        ' Each tuple is (four-digit account, name, KAMOKU_ZAN, KAMOKU_HOJYO, KAMOKU_INPGNO,
        ' opening balance). Only cash has an opening balance, 10,000, and every expected cash
        ' figure below starts from it. 5500 is the only account with KAMOKU_HOJYO 1.
        For Each k In {(1100, "現金", 0, 0, 0, 10000), (1300, "普通預金", 0, 0, 0, 0), (2100, "借入金", 1, 0, 0, 0),
                       (5500, "売上", 1, 1, 0, 0), (5501, "売上高", 1, 0, 1, 0), (5502, "家事消費", 1, 0, 2, 0),
                       (5200, "事業主借", 1, 0, 3, 0), (5901, "消耗品費", 0, 0, 4, 0), (3200, "事業主貸", 0, 0, 5, 0)}
            ' The four-digit code is split by integer division: 5501 gives KAMOKU_CD 55 and
            ' HOJYO_CD 1, and 1100 gives 11 and 0.
            Exec("Insert Into MST_KAMOKU (KAIINN_NO,KAIINN_SNO,MKAMOKU_CD,KAMOKU_CD,HOJYO_CD,KAMOKU_NAME,KAMOKU_ZAN,KAMOKU_HOJYO,KAMOKU_INPGNO,KAMOKU_KISYUZAN,KAMOKU_YOBI5) Values (1,1,?,?,?,?,?,?,?,?,0)",
                 k.Item1, k.Item1 \ 100, k.Item1 Mod 100, k.Item2, k.Item3, k.Item4, k.Item5, k.Item6)
        Next
        ' Both rows belong to member 1 with KAIINN_ZEIKUBUN 0, and they differ only in code, 0 or
        ' 1. The household-use test expects code 1 to appear by its name in cmbKajiSyouhi.
        Exec("Insert Into MST_ZEIKUBUN Values (1,0,0,'対象外')")
        Exec("Insert Into MST_ZEIKUBUN Values (1,0,1,'課税')")
    End Sub

    ''' <summary>
    ''' Inserts one journal row for member 1-1 with AITESAKI_CD 0. The caller passes syl, and dt as
    ''' yyyymmdd, which is split arithmetically: 20240415 gives year 2024, month 202404 Mod 100 = 4
    ''' and day 15. kari and kasi are split the same way as account codes.
    ''' </summary>
    Private Shared Sub Siwake(syl As Integer, dt As Integer, kari As Integer, kasi As Integer, kingaku As Integer, Optional tekiyou As String = "", Optional zei As Integer = 0)
        Exec("Insert Into DAT_SIWAKE (KAIINN_NO,KAIINN_SNO,DENPYO_NEN,DENPYO_TUKI,DENPYO_HI,DENPYO_DATE,DENPYO_SYL,KARI_MKAMOKU_CD,KARI_KAMOKU_CD,KARI_HOJYO_CD,KASI_MKAMOKU_CD,KASI_KAMOKU_CD,KASI_HOJYO_CD,DENPYO_KINGAKU,DENPYO_TEKIYOU,AITESAKI_CD,ZEI_KUBUN_CD) Values (1,1,?,?,?,?,?,?,?,?,?,?,?,?,?,0,?)",
             dt \ 10000, dt \ 100 Mod 100, dt Mod 100, dt, syl, kari, kari \ 100, kari Mod 100, kasi, kasi \ 100, kasi Mod 100, kingaku, tekiyou, zei)
    End Sub

    '保存された仕訳（日付・借方・貸方・金額）
    Private Shared Function Stored() As List(Of String)
        ' Sorting on date, debit, credit and amount makes the list independent of insert order and
        ' of the DENPYO_SYL the form assigns, so the expected lists can be written sorted, for
        ' example "20240415 1100/5501 3000".
        Return Query("Select DENPYO_DATE,KARI_MKAMOKU_CD,KASI_MKAMOKU_CD,DENPYO_KINGAKU From DAT_SIWAKE Order By DENPYO_DATE,KARI_MKAMOKU_CD,KASI_MKAMOKU_CD,DENPYO_KINGAKU").Rows.Cast(Of DataRow) _
            .Select(Function(r) String.Format("{0} {1}/{2} {3}", r(0), r(1), r(2), CDec(r(3)))).ToList()
    End Function

    '仕訳入力を開き、枝番 1・伝票月日・表示範囲で確定する
    Private Shared Function Open(tukihi As String, Optional hani As Integer = 0) As Form
        ' The period combo and month-day must be set before cmdConf is clicked, because the
        ' confirm click loads the sheets and the balance labels that callers then assert on.
        Dim frm = DefaultForm(GetType(J300.FrmJ300).Assembly, "FrmJ300")
        ShowForm(frm)
        Field(frm, "cmbHyoujiHani").SelectedIndex = hani
        Field(frm, "txtDenpyouTukihi").Text = tukihi
        Field(frm, "cmdConf").PerformClick()
        Return frm
    End Function

    Private Shared Function Sheet(frm As Form, name As String) As Object
        ' Every spread read here uses sheet 0.
        Return Field(frm, name).Sheets(0)
    End Function

    '表の行の値（列 cols）を "|" でつなぐ
    Private Shared Function RowText(sheet As Object, row As Integer, ParamArray cols() As Integer) As String
        ' Cells are read late-bound through Object. An empty cell becomes an empty string, so it
        ' shows as nothing between two bars, for example "3000|||売上高".
        Return String.Join("|", cols.Select(Function(c) CStr(common_NCK(sheet.Cells(row, c).Value))))
    End Function

    Private Shared Function common_NCK(v As Object) As String
        ' CStr would throw on DBNull, so Nothing and DBNull are turned into "" first.
        If v Is Nothing OrElse IsDBNull(v) Then Return ""
        Return CStr(v)
    End Function

    'FpSpread のイベント（LeaveCell / Change）を起こし、その引数を返す
    Private Shared Function RaiseSpread(spread As Object, eventName As String, ParamArray args() As Integer) As Object
        ' The EventArgs type is looked up by name in the spread's own assembly and built through a
        ' non-public constructor, with args passed as boxed Integers in order. Their count and
        ' order must match that constructor, or CreateInstance throws.
        Dim t As Type = spread.GetType()
        Dim e = Activator.CreateInstance(t.Assembly.GetType("FarPoint.Win.Spread." & eventName & "EventArgs"),
                                         BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, args.Cast(Of Object)().ToArray(), Nothing)
        ' The handlers are read from the spread's private field named eventName & "Event" and
        ' invoked with the spread as sender, so the form's handler code runs without real input.
        ' If no handler is attached, the field holds Nothing and the call fails.
        Dim d = CType(t.GetField(eventName & "Event", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(spread), [Delegate])
        d.DynamicInvoke(spread, e)
        ' The args object is returned so a caller can read Cancel, which the form's LeaveCell
        ' handler sets to keep the cursor in the cell.
        Return e
    End Function

    <Fact>
    Public Sub 確定で日計表と振替伝票と残高が読まれ_日と月で振替伝票が変わる()
        Seed()
        ' Cash traced from the 10,000 opening balance: 4/10 adds 2,000, giving the previous
        ' balance 12,000. On 4/15, +3,000 in and -500 out give 14,500. The 1300/2100 rows never
        ' touch cash.
        Siwake(1, 20240410, 1100, 5501, 2000)
        Siwake(2, 20240415, 1100, 5501, 3000, "売上A")
        Siwake(3, 20240415, 5901, 1100, 500, "文具")
        ' Neither side of this entry is cash, yet it appears in the 事業主借 row of the day sheet, in
        ' column 1 with code 13, and it is left out of 入金合計.
        Siwake(4, 20240415, 1300, 5200, 1000, "入金")
        Siwake(5, 20240415, 1300, 2100, 8000, "借入")
        Siwake(6, 20240420, 1300, 2100, 5000, "借入2")
        OnUiThread(
            Sub()
                Dim frm = Open("0415")
                Assert.Equal("青色会計ソフトVer6.0<仕訳入力>", frm.Text)
                Assert.Equal("青色商店", Field(frm, "lblSyougou").Text)
                Assert.Equal("2024", Field(frm, "lblNen").Text)
                Dim nik = Sheet(frm, "sprdNikkei")
                '入金欄 売上高・事業主借、合計、出金欄 消耗品費・事業主貸、合計
                Assert.Equal(6, nik.RowCount)
                ' Columns 5 and 6 hold the row account split into parent and sub code, and column
                ' 9 reads 1 on rows filled from stored entries.
                Assert.Equal("3000|||売上高|売上A|55|01|1", RowText(nik, 0, 0, 1, 2, 3, 4, 5, 6, 9))
                Assert.Equal("|1000|13|普通預金|入金|52|00|1", RowText(nik, 1, 0, 1, 2, 3, 4, 5, 6, 9))
                Assert.Equal("3000|入金合計", RowText(nik, 2, 0, 3))
                Assert.Equal("500|消耗品費|文具|59|01", RowText(nik, 3, 0, 3, 4, 5, 6))
                Assert.Equal("500|出金合計", RowText(nik, 5, 0, 3))
                Dim furi = Sheet(frm, "sprdFurikae")
                ' Only the 4/15 1300/2100 entry of 8,000 goes to the transfer sheet, and the sheet
                ' holds one row more than it has entries.
                Assert.Equal(2, furi.RowCount)
                Assert.Equal("04/15|8000|13|普通預金|21|借入金|借入", RowText(furi, 0, 0, 1, 3, 4, 5, 6, 7))
                Assert.Equal("12,000", Field(frm, "lblZenGenkinZandaka").Text)
                Assert.Equal("14,500", Field(frm, "lblHonGenkinZandaka").Text)
                frm.Dispose()
            End Sub)
        OnUiThread(
            Sub()
                ' With range index 1, "4/15" is accepted as well as "0415". The transfer sheet
                ' then lists entries dated 4/10, 4/15 and 4/20 in date order, plus the extra row.
                Dim frm = Open("4/15", 1)
                Dim furi = Sheet(frm, "sprdFurikae")
                Assert.Equal(4, furi.RowCount)
                Assert.Equal("04/10|04/15|04/20", RowText(furi, 0, 0) & "|" & RowText(furi, 1, 0) & "|" & RowText(furi, 2, 0))
                frm.Dispose()
            End Sub)
    End Sub

    <Fact>
    Public Sub 枝番の空欄と2月30日と長い数字の月日は断られ_確定の前後で使えるコントロールが切り替わる()
        Seed()
        OnUiThread(
            Sub()
                Dim frm = DefaultForm(GetType(J300.FrmJ300).Assembly, "FrmJ300")
                ShowForm(frm)
                ' The order of this array fixes the meaning of each digit in the state string, so
                ' reordering or adding names changes both expected strings.
                Dim names = {"cmbNen", "cmbHyoujiHani", "txtSNo", "txtDenpyouTukihi", "cmdConf", "TabControl1", "sprdNikkei", "sprdFurikae", "cmdUp", "cmdDel", "cmdListDisp", "cmdPrintFurikae", "cmdDelRow", "cmdKensaku", "txtKajiSyouhi", "cmdEnd"}
                Dim state = Function() String.Join("", names.Select(Function(n) If(Field(frm, n).Enabled, "1", "0")))
                Assert.Equal("1111100000000001", state())
                ' An empty branch number is refused with exactly one message, even though the
                ' month-day is valid.
                Field(frm, "txtSNo").Text = ""
                Field(frm, "txtDenpyouTukihi").Text = "0415"
                Assert.Equal({"枝番が入力されていません。"}, Messages(Sub() Field(frm, "cmdConf").PerformClick()))
                Field(frm, "txtSNo").Text = "1"
                ' "2/30" has a valid form but is not a real date, so it gets the same month-day
                ' message as a malformed value.
                Field(frm, "txtDenpyouTukihi").Text = "2/30"
                Assert.Equal({"伝票月日が不正です。"}, Messages(Sub() Field(frm, "cmdConf").PerformClick()))
                '長い数字はそのまま残り、確定で断られる
                Field(frm, "txtDenpyouTukihi").Text = "12345678901"
                ' OnValidating is raised by hand because setting Text does not fire it. The eleven
                ' digits stay in the box and are then refused at confirm.
                Raise(Field(frm, "txtDenpyouTukihi"), "OnValidating", New System.ComponentModel.CancelEventArgs())
                Assert.Equal({"伝票月日が不正です。"}, Messages(Sub() Field(frm, "cmdConf").PerformClick()))
                ' Refused confirms leave the enabled state of every control unchanged.
                Assert.Equal("1111100000000001", state())
                Field(frm, "txtDenpyouTukihi").Text = "0415"
                Field(frm, "cmdConf").PerformClick()
                '家事消費は売上(55)に補助が２つ以上あるので使える
                Assert.Equal("0000011111111111", state())
                ' cmdEnd closes and disposes the form itself, which is why this test has no
                ' Dispose call.
                Field(frm, "cmdEnd").PerformClick()
                Assert.True(frm.IsDisposed)
            End Sub)
    End Sub

    <Fact>
    Public Sub 日計表の金額で本日現金残高が変わり_誤った行は断られる()
        Seed()
        OnUiThread(
            Sub()
                Dim frm = Open("0415")
                Dim spread = Field(frm, "sprdNikkei")
                Dim nik = spread.Sheets(0)
                ' Writing Value does not run the form's handler, so Change is raised after each
                ' write. Each Change recomputes that section's total and today's cash: 10,000 +
                ' 3,000 - 2,000 = 11,000.
                nik.Cells(0, 0).Value = 3000.0
                RaiseSpread(spread, "Change", 0, 0)
                nik.Cells(3, 0).Value = 2000.0
                RaiseSpread(spread, "Change", 3, 0)
                Assert.Equal("11,000", Field(frm, "lblHonGenkinZandaka").Text)
                Assert.Equal("3000|2000", RowText(nik, 2, 0) & "|" & RowText(nik, 5, 0))

                '現金以外：現金のコード、行と同じ科目、コード無し（出力区分 1）は行を離れられない
                For Each c In {("11", "現金以外の科目に、現金の科目コードが設定されています。"),
                               ("5501", "借方／貸方に同一科目が設定されています。"),
                               ("", "現金以外の相手科目が設定されていません。")}
                    ' Each case puts 700 in column 1 and a code in column 2 of the 売上高 row, then
                    ' leaves the cell. The handler shows exactly one message and sets Cancel.
                    nik.Cells(0, 1).Value = 700.0
                    nik.Cells(0, 2).Value = c.Item1
                    Dim e As Object = Nothing
                    Assert.Equal({c.Item2}, Messages(Sub() e = RaiseSpread(spread, "LeaveCell", 0, 1, 1, 1)))
                    Assert.True(e.Cancel)
                Next
                '知らないコードは消され、セルに留まる。正しいコードは科目名になる
                nik.Cells(0, 2).Value = "77"
                ' Code 77 matches no account. Column 2 is cleared and column 3 keeps the row's own
                ' name. A known code such as 13 replaces column 3 with its name and lets the
                ' cursor leave.
                Dim e2 As Object = Nothing
                Assert.Equal({"科目コードが存在しません。"}, Messages(Sub() e2 = RaiseSpread(spread, "LeaveCell", 0, 2, 0, 3)))
                Assert.True(e2.Cancel)
                Assert.Equal("|売上高", RowText(nik, 0, 2, 3))
                nik.Cells(0, 2).Value = "13"
                Assert.False(RaiseSpread(spread, "LeaveCell", 0, 2, 1, 2).Cancel)
                Assert.Equal("普通預金", RowText(nik, 0, 3))
                frm.Dispose()
            End Sub)
    End Sub

    <Fact>
    Public Sub 保存した仕訳を確定で読み直せ_誤った振替は保存されず_一日分のデータ削除で消える()
        Seed()
        Siwake(1, 20240415, 1300, 2100, 8000, "借入")
        Siwake(2, 20240416, 1300, 2100, 5000, "翌日")
        OnUiThread(
            Sub()
                Dim frm = Open("0415")
                Dim nik = Sheet(frm, "sprdNikkei")
                Dim furi = Sheet(frm, "sprdFurikae")
                ' Cells are filled without raising Change. The save and reload below show that
                ' these values are still taken from the sheet when saving.
                nik.Cells(0, 0).Value = 3000.0
                nik.Cells(0, 4).Value = "売上A"
                nik.Cells(1, 1).Value = 1000.0
                nik.Cells(1, 2).Value = "13"
                nik.Cells(3, 0).Value = 2000.0
                '日計表のタブの行削除はカーソル行の入力を消し、合計を計算し直す（振替伝票の行は消さない）
                nik.Cells(4, 0).Value = 700.0
                ' SetActiveCell makes row 4 the cursor row that cmdDelRow acts on. Afterwards the
                ' 出金 total is 2,000 again, not 2,700.
                nik.SetActiveCell(4, 0)
                Field(frm, "cmdDelRow").PerformClick()
                Assert.Equal("|事業主貸|2000", RowText(nik, 4, 0, 3) & "|" & RowText(nik, 5, 0))
                '振替伝票：借方・貸方が同じ科目の行は断られ、何も書かれない
                furi.RowCount = 3
                ' The row added by raising RowCount to 3 gets a date, 400, debit code 13 and
                ' credit code 13, which makes both sides the same account.
                furi.Cells(1, 0).Value = "0415"
                furi.Cells(1, 1).Value = 400.0
                furi.Cells(1, 3).Value = "13"
                furi.Cells(1, 5).Value = "13"
                Assert.Equal({"借方／貸方に同一科目が設定されています。"}, Messages(Sub() Field(frm, "cmdUp").PerformClick()))
                ' Still only the two seeded rows, so the refused save wrote none of the day-sheet
                ' rows either.
                Assert.Equal(2, Stored().Count)
                furi.Cells(1, 5).Value = "21"
                ' With credit code 21 the save shows no message at all.
                Assert.Empty(Messages(Sub() Field(frm, "cmdUp").PerformClick()))
                frm.Dispose()
            End Sub)
        '日計表は入金欄が現金の借方、出金欄が貸方。翌日の仕訳はそのまま
        Assert.Equal({"20240415 1100/5501 3000", "20240415 1300/2100 400", "20240415 1300/2100 8000", "20240415 1300/5200 1000",
                      "20240415 5901/1100 2000", "20240416 1300/2100 5000"}, Stored())
        ' Only one stored entry has cash as debit, and it carries the memo typed into column 4 of
        ' the day sheet.
        Assert.Equal("売上A", Query("Select DENPYO_TEKIYOU From DAT_SIWAKE Where KARI_MKAMOKU_CD = 1100").Rows(0)(0))
        OnUiThread(
            Sub()
                Dim frm = Open("0415")
                Dim nik = Sheet(frm, "sprdNikkei")
                ' After reload, today's cash is again 10,000 + 3,000 - 2,000 = 11,000. The
                ' transfer sheet shows the 400 and 8,000 entries plus the extra row, but not the
                ' 4/16 entry.
                Assert.Equal("3000|||売上高|売上A|1", RowText(nik, 0, 0, 1, 2, 3, 4, 9))
                Assert.Equal("|1000|13|普通預金|1", RowText(nik, 1, 0, 1, 2, 3, 9))
                Assert.Equal("2000||||1", RowText(nik, 3, 0, 1, 2, 4, 9))
                Assert.Equal(3, Sheet(frm, "sprdFurikae").RowCount)
                Assert.Equal("11,000", Field(frm, "lblHonGenkinZandaka").Text)
                ' The delete asks for confirmation, naming the day as 04/15, and Messages answers
                ' Yes. Afterwards the transfer sheet keeps only its extra row and the day sheet is
                ' empty.
                Assert.Equal({"04/15 の仕訳をすべて削除します。よろしいですか？"}, Messages(Sub() Field(frm, "cmdDel").PerformClick(), DialogResult.Yes))
                Assert.Equal(1, Sheet(frm, "sprdFurikae").RowCount)
                Assert.Equal("", RowText(nik, 0, 0))
                frm.Dispose()
            End Sub)
        ' The delete removed only entries dated 4/15.
        Assert.Equal({"20240416 1300/2100 5000"}, Stored())
    End Sub

    <Fact>
    Public Sub 家事消費の仕訳が家事消費と非表示分の現金に入り_保存で残る()
        Seed()
        ' Both entries use tax category 1. The 3200/5502 entry fills the household-use box, and
        ' the 1100/5502 entry is cash received.
        Siwake(1, 20240415, 3200, 5502, 1200, "", 1)
        Siwake(2, 20240415, 1100, 5502, 300, "", 1)
        OnUiThread(
            Sub()
                Dim frm = Open("0415")
                Assert.Equal("1,200", Field(frm, "txtKajiSyouhi").Text)
                Assert.Equal("課税", Field(frm, "cmbKajiSyouhi").Text)
                Assert.Equal("300", Field(frm, "lblNyuGenkin").Text)
                ' 10,000 opening + 300 cash = 10,300, even though the 300 has no row of its own in
                ' the day sheet.
                Assert.Equal("10,300", Field(frm, "lblHonGenkinZandaka").Text)
                '現金の家事消費は振替伝票に、事業主貸との振替は家事消費欄だけに
                Dim furi = Sheet(frm, "sprdFurikae")
                Assert.Equal(2, furi.RowCount)
                Assert.Equal("11|5502", RowText(furi, 0, 3, 5))
                ' Saving and reloading keep each of the two entries exactly once, as the stored
                ' list below shows.
                Field(frm, "cmdUp").PerformClick()
                Assert.Equal("1,200", Field(frm, "txtKajiSyouhi").Text)
                frm.Dispose()
            End Sub)
        Assert.Equal({"20240415 1100/5502 300", "20240415 3200/5502 1200"}, Stored())
    End Sub

End Class
