Imports FarPoint.Win.Spread

'仕訳入力（J300_6.exe）の振替伝票：入力とチェック、コマンド、摘要の設定、科目一覧、コマンド欄、検索、印刷プレビュー
'振替伝票は画面のグリッドでセルを打ち、移って（LeaveCell）確かめる
Public Class J300FurikaeTests

    '会員 123-1（期首 1/1、2024年）、科目、相手先（普通預金に甲銀行）、税区分、コマンド A1
    Private Shared Sub Setup(Optional zeikubun As Integer = 0)
        ' Member 123-1 has year start 101 and the tax category under test. The shop name 青色商店 is
        ' what the print preview must show.
        NewDatabase()
        Exec("INSERT INTO MST_KAIINN (KAIINN_NO, KAIINN_SNO, KAIINN_DIV, KAIINN_OUT, KAIINN_NAME, KAIINN_SYOUGOU, KAIINN_NEN, KAIINN_KISYUBI, KAIINN_ZEIKUBUN) VALUES (123, 1, 0, 1, '青色太郎', '青色商店', 2024, 101, ?)", zeikubun)
        ' Each tuple is code, name and KAMOKU_ZEIKUBUN. The code fills MKAMOKU_CD, and code \ 100
        ' fills both KAMOKU_CD and KAMOKU_INPGNO, so 1100 becomes 11, the two-digit code typed in
        ' the grid. 売上 gets 1 and 消耗品費 gets 2; KAMOKU_ZAN is 0 for all.
        For Each k In {(1100, "現金", 0), (1300, "普通預金", 0), (3200, "事業主貸", 0), (5200, "事業主借", 0), (5500, "売上", 1), (7000, "消耗品費", 2)}
            Exec("INSERT INTO MST_KAMOKU (KAIINN_NO, KAIINN_SNO, MKAMOKU_CD, KAMOKU_CD, HOJYO_CD, KAMOKU_NAME, KAMOKU_ZAN, KAMOKU_HOJYO, KAMOKU_KISYUZAN, KAMOKU_INPGNO, KAMOKU_YOBI1, KAMOKU_YOBI5, KAMOKU_ZEIKUBUN, KAMOKU_KEIGENZEIRITU_CD) VALUES (123, 1, ?, ?, 0, ?, 0, 0, 0, ?, 0, 0, ?, 0)",
                 k.Item1, k.Item1 \ 100, k.Item2, k.Item1 \ 100, k.Item3)
        Next
        ' Only 1300 has a counterparty. This is why a row debiting 13 is refused until one is set,
        ' and why the tests pick it at list index 1.
        Exec("INSERT INTO MST_AITESAKI (KAIINN_NO, KAIINN_SNO, KAMOKU_CD, AITESAKI_CD, AITESAKI_NAME, KAMOKU_KISYUZAN) VALUES (123, 1, 1300, 1, '甲銀行', 0)")
        ' The only tax category sits under member category 2, so with the default 0 the 摘要
        ' dialog's tax list holds just an empty entry.
        Exec("INSERT INTO MST_ZEIKUBUN (KAIINN_NO, KAIINN_ZEIKUBUN, ZEI_KUBUN_CD, ZEI_KUBUN) VALUES (123, 2, 1, '課税仕入10%')")
        ' Command A1 fills debit 7000, credit 1100, tax code 1 and 摘要 文具, which is exactly what
        ' the command test expects in the row.
        Exec("INSERT INTO MST_SIWAKE_KEY (KAIINN_NO, KAIINN_SNO, SIWAKE_KEY, KARI_MKAMOKU_CD, KASI_MKAMOKU_CD, ZEI_KUBUN_CD, AITESAKI_CD, TEKIYOU_DENPYO, KEIGENZEIRITU_CD) VALUES (123, 1, 'A1', 7000, 1100, 1, 0, '文具', 0)")
    End Sub

    'プログラムの開き方で開き、4/15 を 日 で確定して振替伝票のタブにする
    Private Shared Function Confirm() As Form
        ' Rows dated other than the confirmed 04/15 are refused as outside the shown range. Tab
        ' index 1 is the transfer-slip tab, and DoEvents lets queued messages run before typing
        ' starts.
        Dim frm = DefaultForm(GetType(J300.FrmJ300).Assembly, "FrmJ300")
        ShowForm(frm)
        CType(Field(frm, "txtDenpyouTukihi"), TextBox).Text = "04/15"
        CType(Field(frm, "cmdConf"), Button).PerformClick()
        CType(Field(frm, "TabControl1"), TabControl).SelectedIndex = 1
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>
    ''' Values are read back from the spread's first sheet, while typing goes through the
    ''' DataGridView held as its first child control.
    ''' </summary>
    Private Shared Function Sheet(frm As Form) As SheetView
        Return CType(Field(frm, "sprdFurikae"), FpSpread).Sheets(0)
    End Function

    Private Shared Function Grid(frm As Form) As DataGridView
        Return CType(CType(Field(frm, "sprdFurikae"), FpSpread).Controls(0), DataGridView)
    End Function

    'セルへ移って文字を打つ（前のセルの入力は移るときに確定する）
    Private Shared Sub TypeIn(frm As Form, row As Integer, col As Integer, text As String)
        ' Setting CurrentCell moves the cursor, which is what runs the leave checks of the
        ' previous cell. BeginEdit(True) then opens the editor so its text can be set like typing.
        Dim g = Grid(frm)
        g.CurrentCell = g(col, row)
        g.BeginEdit(True)
        g.EditingControl.Text = text
    End Sub

    Private Shared Sub MoveTo(frm As Form, row As Integer, col As Integer)
        Dim g = Grid(frm)
        g.CurrentCell = g(col, row)
    End Sub

    ''' <summary>
    ''' A refused entry shows up here as the cursor left in the cell or row it was meant to leave.
    ''' </summary>
    Private Shared Function Current(frm As Form) As (Integer, Integer)
        Dim g = Grid(frm)
        Return (g.CurrentCell.RowIndex, g.CurrentCell.ColumnIndex)
    End Function

    '1 行を打って次の行へ移る
    Private Shared Sub Slip(frm As Form, row As Integer, kingaku As String, kari As String, kasi As String)
        ' The columns are 0 date, 1 amount, 3 debit code and 5 credit code; the names appear in 4
        ' and 6. Moving to the next row's column 0 leaves the row and runs the row checks.
        TypeIn(frm, row, 0, "0415")
        TypeIn(frm, row, 1, kingaku)
        TypeIn(frm, row, 3, kari)
        TypeIn(frm, row, 5, kasi)
        MoveTo(frm, row + 1, 0)
    End Sub

    'body の間に開いたフォーム（メッセージボックスとメイン以外）を handle に渡す（handle が閉じる）
    Private Shared Sub WithDialog(body As Action, handle As Action(Of Form))
        ' Only modal forms other than MessageBoxForm reach handle; message boxes are left for
        ' Messages to collect.
        WhileOpen(body, Sub(f)
                            If f.Modal AndAlso f.GetType().Name <> "MessageBoxForm" Then handle(f)
                        End Sub)
    End Sub

    <Fact>
    Public Sub 打った科目コードに科目名が付き_無いコードと範囲外の日付はセルに留める()
        Setup()
        OnUiThread(
            Sub()
                Dim frm = Confirm()
                Dim sh = Sheet(frm)
                Dim texts = Messages(Sub()
                                         ' Two-digit codes 32 and 11 are enough. Leaving column 5
                                         ' for 6 fills both names without a message.
                                         TypeIn(frm, 0, 0, "0415")
                                         TypeIn(frm, 0, 1, "1000")
                                         TypeIn(frm, 0, 3, "32")
                                         TypeIn(frm, 0, 5, "11")
                                         MoveTo(frm, 0, 6)
                                     End Sub)
                Assert.Empty(texts)
                Assert.Equal("事業主貸", sh.Cells(0, 4).Value)
                Assert.Equal("現金", sh.Cells(0, 6).Value)

                texts = Messages(Sub()
                                     ' Row 1 starts empty. 99 matches no account, so the cursor is
                                     ' kept at (1,3) and the cell is emptied.
                                     MoveTo(frm, 1, 0)
                                     TypeIn(frm, 1, 3, "99")
                                     MoveTo(frm, 1, 5)
                                 End Sub)
                Assert.Equal({"科目コードが存在しません。"}, texts)
                Assert.Equal((1, 3), Current(frm))
                Assert.Equal("", sh.Cells(1, 3).Value)

                texts = Messages(Sub()
                                     ' 0416 is outside the confirmed day, so the cursor stays on
                                     ' the date cell.
                                     TypeIn(frm, 1, 0, "0416")
                                     MoveTo(frm, 1, 1)
                                 End Sub)
                Assert.Equal({"振替伝票の表示範囲を確認してください"}, texts)
                Assert.Equal((1, 0), Current(frm))
                frm.Dispose()
            End Sub)
    End Sub

    <Theory>
    <InlineData("11", "11", 0, "借方／貸方に同一科目が設定されています。")>
    <InlineData("52", "11", 0, "借方に「事業主借(科目コード52)」が設定されています。")>
    <InlineData("13", "11", 0, "相手先が設定されていません")>
    <InlineData("70", "11", 2, "消費税の区分が設定されていません")>
    Public Sub 誤った伝票は行を離れるときに断られる(kari As String, kasi As String, zeikubun As Integer, message As String)
        ' Each case breaks one rule when row 0 is left: the same account on both sides, 事業主借 as
        ' debit, 普通預金 without a counterparty, or 消耗品費 without a tax category when the member's
        ' category is 2. The first message is matched by its start, and column 14 must read -1.
        Setup(zeikubun)
        OnUiThread(
            Sub()
                Dim frm = Confirm()
                Dim texts = Messages(Sub() Slip(frm, 0, "1000", kari, kasi))
                Assert.Single(texts)
                Assert.StartsWith(message, texts(0))
                Assert.Equal(0, Current(frm).Item1)
                Assert.Equal(-1, Sheet(frm).Cells(0, 14).Value)
                frm.Dispose()
            End Sub)
    End Sub

    <Fact>
    Public Sub 摘要の設定で相手先を選ぶと行に入り伝票が通る()
        Setup()
        OnUiThread(
            Sub()
                Dim frm = Confirm()
                Dim sh = Sheet(frm)
                Dim texts As List(Of String) = Nothing
                ' Moving from the credit code to column 7 opens frmTekiyou for the row. Because 13
                ' needs a counterparty, the choice made there decides whether the row passes.
                WithDialog(Sub()
                               texts = Messages(Sub()
                                                    TypeIn(frm, 0, 0, "0415")
                                                    TypeIn(frm, 0, 1, "5000")
                                                    TypeIn(frm, 0, 3, "13")
                                                    TypeIn(frm, 0, 5, "11")
                                                    MoveTo(frm, 0, 7)
                                                End Sub)
                           End Sub,
                           Sub(f)
                               Assert.Equal("frmTekiyou", f.Name)
                               Assert.Equal({""}, CType(Field(f, "lstZeikubun"), ListBox).Items.Cast(Of String))   '会員の区分（0）の税区分だけ
                               ' OK writes the chosen name to column 7, its code "1" to column 10
                               ' and 99999 to column 13.
                               CType(Field(f, "lstAitesaki"), ListBox).SelectedIndex = 1
                               CType(Field(f, "cmdOK"), Button).PerformClick()
                           End Sub)
                Assert.Equal("甲銀行", sh.Cells(0, 7).Value)
                Assert.Equal("1", sh.Cells(0, 10).Value)
                Assert.Equal(99999L, sh.Cells(0, 13).Value)
                ' Leaving the row must now raise no message, since the counterparty has been set.
                texts.AddRange(Messages(Sub() MoveTo(frm, 1, 0)))
                Assert.Empty(texts)
                Assert.Equal((1, 0), Current(frm))

                '摘要欄の右クリックでも開き、その行の摘要を直せる
                WithDialog(Sub() Raise(Grid(frm), "OnCellMouseClick", New DataGridViewCellMouseEventArgs(7, 0, 5, 5, New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))),
                           Sub(f)
                               Dim txt = CType(Field(f, "txtTekiyou"), TextBox)
                               Assert.Equal("甲銀行", txt.Text)
                               txt.Text = "振込"
                               CType(Field(f, "cmdOK"), Button).PerformClick()
                           End Sub)
                Assert.Equal("振込", sh.Cells(0, 7).Value)
                Assert.Equal("1", sh.Cells(0, 10).Value)
                frm.Dispose()
            End Sub)
    End Sub

    <Fact>
    Public Sub 読み込んだ相手先付きの伝票は行を打っても_その科目コードを通っても_保存しても残り_日計表の行にも右クリックで相手先が付き_保存のあと日を選び直せる()
        Setup()
        ' Account 2100 lets the stored posting be shown. That posting (DENPYO_SYL 1, 4/15,
        ' counterparty 1) is loaded into row 0 on confirming, so typing starts on row 1.
        Exec("INSERT INTO MST_KAMOKU (KAIINN_NO, KAIINN_SNO, MKAMOKU_CD, KAMOKU_CD, HOJYO_CD, KAMOKU_NAME, KAMOKU_ZAN, KAMOKU_HOJYO, KAMOKU_INPGNO, KAMOKU_YOBI5) VALUES (123, 1, 2100, 21, 0, '借入金', 1, 0, 0, 0)")
        Exec("INSERT INTO DAT_SIWAKE (KAIINN_NO, KAIINN_SNO, DENPYO_DATE, DENPYO_SYL, KARI_MKAMOKU_CD, KASI_MKAMOKU_CD, DENPYO_KINGAKU, DENPYO_TEKIYOU, AITESAKI_CD) VALUES (123, 1, 20240415, 1, 2100, 1300, 15000, '振込', 1)")
        OnUiThread(
            Sub()
                Dim frm = Confirm()
                Dim texts = Messages(Sub() Slip(frm, 1, "1000", "32", "11"))
                '打ち直した科目コードの行（行1）のあとで読み込んだ行の科目コードを通っても、その相手先は消えない
                texts.AddRange(Messages(Sub()
                                            MoveTo(frm, 0, 3)
                                            MoveTo(frm, 0, 5)
                                            MoveTo(frm, 1, 0)
                                        End Sub))
                ' Passing through row 0's code cells without changing them keeps its counterparty
                ' code.
                Assert.Equal("1", Sheet(frm).Cells(0, 10).Value)
                '日計表の普通預金の行（出金欄の先頭、行1）の摘要欄を右クリックして相手先を選ぶ
                CType(Field(frm, "TabControl1"), TabControl).SelectedIndex = 0
                Dim nik = CType(Field(frm, "sprdNikkei"), FpSpread)
                nik.Sheets(0).Cells(1, 0).Value = 5000D
                '摘要欄を 2 度クリックしてもカーソルが移るだけで編集は始まらない
                Dim g = CType(nik.Controls(0), DataGridView), r = g.GetCellDisplayRectangle(4, 1, False)
                For i = 1 To 2 : Raise(g, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, r.X + 5, r.Y + 5, 0)) : Next
                Assert.Equal((1, 4, False), (g.CurrentCell.RowIndex, g.CurrentCell.ColumnIndex, g.IsCurrentCellInEditMode))
                ' Right-clicking column 4 of the same 日計表 row opens the counterparty dialog, and
                ' index 1 again picks 甲銀行.
                WithDialog(Sub() Raise(nik.Controls(0), "OnCellMouseClick", New DataGridViewCellMouseEventArgs(4, 1, 5, 5, New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))),
                           Sub(f)
                               CType(Field(f, "lstAitesaki"), ListBox).SelectedIndex = 1
                               CType(Field(f, "cmdOK"), Button).PerformClick()
                           End Sub)
                ' cmdUp saves with no message; afterwards the date box is enabled so another day
                ' can be chosen.
                texts.AddRange(Messages(Sub() CType(Field(frm, "cmdUp"), Button).PerformClick()))
                Assert.Empty(texts)
                Assert.True(CType(Field(frm, "txtDenpyouTukihi"), TextBox).Enabled)
                frm.Dispose()
            End Sub)
        ' Rows come back in DENPYO_SYL order: the loaded slip with counterparty 1, then the typed
        ' slip with an empty 摘要 (hence the double space) and 0, then the 日計表 row saved as
        ' 1300/1100 with 甲銀行 and 1.
        Assert.Equal({"2100/1300 15000 振込 1", "3200/1100 1000  0", "1300/1100 5000 甲銀行 1"},
                     Query("Select KARI_MKAMOKU_CD, KASI_MKAMOKU_CD, DENPYO_KINGAKU, DENPYO_TEKIYOU, AITESAKI_CD From DAT_SIWAKE Order By DENPYO_SYL").Rows.Cast(Of DataRow) _
                         .Select(Function(r) String.Format("{0}/{1} {2} {3} {4}", r(0), r(1), CDec(r(2)), r(3), r(4))))
    End Sub

    <Fact>
    Public Sub コマンドがあれば伝票を埋め_無ければ知らせる()
        Setup()
        OnUiThread(
            Sub()
                Dim frm = Confirm()
                Dim sh = Sheet(frm)
                '先に科目コードを打っていても、コマンドで埋めた行は科目コードを通るだけでは消えない
                Dim texts = Messages(Sub()
                                         ' The command typed in column 2 takes effect on leaving
                                         ' it. The filled row shows four-digit codes (7000, 1100),
                                         ' unlike the two digits typed elsewhere.
                                         TypeIn(frm, 0, 5, "11")
                                         TypeIn(frm, 0, 2, "A1")
                                         MoveTo(frm, 0, 3)
                                         MoveTo(frm, 0, 5)
                                         MoveTo(frm, 0, 3)
                                     End Sub)
                Assert.Empty(texts)
                Assert.Equal({"7000", "消耗品費", "1100", "現金", "文具", "99999"},
                             {3, 4, 5, 6, 7, 13}.Select(Function(c) CStr(sh.Cells(0, c).Value)))
                ' Column 11 holds the command's tax code 1.
                Assert.Equal(1, sh.Cells(0, 11).Value)

                '科目コードを打ち直すと、摘要・相手先・税区分は消える（科目コード変更）
                TypeIn(frm, 0, 3, "32")
                MoveTo(frm, 0, 5)
                ' Column 4 takes the new name, while columns 7 and 11 are cleared.
                Assert.Equal({"事業主貸", "", ""}, {4, 7, 11}.Select(Function(c) CStr(sh.Cells(0, c).Value)))

                texts = Messages(Sub()
                                     ' ZZ matches no command, so the message appears on leaving
                                     ' column 2 and the row is not filled, leaving column 3 as
                                     ' Nothing.
                                     TypeIn(frm, 1, 2, "ZZ")
                                     MoveTo(frm, 1, 3)
                                 End Sub)
                Assert.Equal({"該当するコマンドは、見つかりません。"}, texts)
                Assert.Null(sh.Cells(1, 3).Value)
                frm.Dispose()
            End Sub)
    End Sub

    <Fact>
    Public Sub 行削除でカーソル行が消え下の行が詰まる()
        Setup()
        OnUiThread(
            Sub()
                Dim frm = Confirm()
                Dim sh = Sheet(frm)
                ' The two slips give three rows, the last being the empty row the cursor moved to.
                ' The cursor then goes back to row 0.
                Messages(Sub()
                             Slip(frm, 0, "1000", "32", "11")
                             Slip(frm, 1, "2000", "70", "11")
                             MoveTo(frm, 0, 1)
                         End Sub)
                Assert.Equal(3, sh.RowCount)
                ' cmdDelRow removes cursor row 0. The 2000 row moves up as typed, with its code
                ' still "70", and row 1 becomes the empty row.
                CType(Field(frm, "cmdDelRow"), Button).PerformClick()
                Assert.Equal(2, sh.RowCount)
                Assert.Equal({"2000", "70", "消耗品費"}, {1, 3, 4}.Select(Function(c) CStr(sh.Cells(0, c).Value)))
                Assert.Null(sh.Cells(1, 3).Value)
                frm.Dispose()
            End Sub)
    End Sub

    <Fact>
    Public Sub 科目一覧は会員の科目をコード順に出し_閉じると隠れる()
        Setup()
        OnUiThread(
            Sub()
                Dim frm = Confirm()
                Dim pnl = CType(Field(frm, "pnlKamokuItiran"), Panel)
                ' The list is one row whose cells each hold "code name" in code order. The seventh
                ' cell is empty, and & "" turns Nothing into "" so it can be compared.
                CType(Field(frm, "cmdListDisp"), Button).PerformClick()
                Assert.True(pnl.Visible)
                Dim sh = CType(Field(frm, "sprdKamokuItiran"), FpSpread).Sheets(0)
                Assert.Equal(1, sh.RowCount)
                Assert.Equal({"11 現金", "13 普通預金", "32 事業主貸", "52 事業主借", "55 売上", "70 消耗品費", ""},
                             Enumerable.Range(0, 7).Select(Function(c) CStr(sh.Cells(0, c).Value) & ""))
                CType(Field(frm, "cmdCloseItiran"), Button).PerformClick()
                Assert.False(pnl.Visible)
                frm.Dispose()
            End Sub)
    End Sub

    <Fact>
    Public Sub コマンド欄の表示で列2が出たり隠れたりする()
        Setup()
        OnUiThread(
            Sub()
                Dim frm = Confirm()
                Dim chk = CType(Field(frm, "chkDispCommad"), CheckBox)
                Dim col = Sheet(frm).Columns.Get(2)
                ' The first OnClick hides column 2 in both the sheet and the grid, and the second
                ' shows it again.
                Raise(chk, "OnClick", EventArgs.Empty)
                Assert.False(col.Visible)
                Assert.False(Grid(frm).Columns(2).Visible)
                Raise(chk, "OnClick", EventArgs.Empty)
                Assert.True(col.Visible)
                frm.Dispose()
            End Sub)
    End Sub

    <Fact>
    Public Sub 検索は表示中の伝票から科目名や摘要を探してカーソルを移す()
        Setup()
        OnUiThread(
            Sub()
                Dim frm = Confirm()
                Messages(Sub()
                             Slip(frm, 0, "1000", "32", "11")
                             Slip(frm, 1, "2000", "70", "11")
                         End Sub)
                Dim answer = "消耗"
                Dim texts As List(Of String) = Nothing
                ' Each search opens the input dialog, puts answer in its first TextBox and presses
                ' its AcceptButton. Any message boxes it raises are kept in texts.
                Dim search = Sub()
                                 WithDialog(Sub() texts = Messages(Sub() CType(Field(frm, "cmdKensaku"), Button).PerformClick()),
                                            Sub(f)
                                                f.Controls.OfType(Of TextBox)().First().Text = answer
                                                f.AcceptButton.PerformClick()
                                            End Sub)
                             End Sub
                ' The search starts from the 日計表 tab. It must switch to tab 1 and put the active
                ' cell on row 1, column 4, whose name 消耗品費 contains 消耗.
                CType(Field(frm, "TabControl1"), TabControl).SelectedIndex = 0
                search()
                Assert.Empty(texts)
                Assert.Equal(1, CType(Field(frm, "TabControl1"), TabControl).SelectedIndex)
                Assert.Equal((1, 4), (Sheet(frm).ActiveRowIndex, Sheet(frm).ActiveColumnIndex))
                ' 売上 is an account but appears on no shown slip, so the search reports that
                ' nothing was found.
                answer = "売上"
                search()
                Assert.Equal({"該当する伝票は、見つかりません。"}, texts)
                frm.Dispose()
            End Sub)
    End Sub

    <Fact>
    Public Sub 印刷プレビューに表示中の伝票の日付_コード_科目名_金額が載る()
        Setup()
        OnUiThread(
            Sub()
                Dim frm = Confirm()
                Messages(Sub()
                             Slip(frm, 0, "1000", "32", "11")
                             ' An amount of 23456 checks that the preview prints thousands
                             ' separators, as 23,456.
                             Slip(frm, 1, "23456", "70", "11")
                         End Sub)
                Dim pageTexts As List(Of String) = Nothing
                WithDialog(Sub() CType(Field(frm, "cmdPrintFurikae"), Button).PerformClick(),
                           Sub(f)
                               ' The preview must be a single page. Its text items are collected
                               ' and the preview is closed so that WithDialog can return.
                               Dim doc = CType(Field(f, "ARViewer1"), GrapeCity.ActiveReports.Viewer.Win.Viewer).Document
                               Assert.Equal(1, doc.Pages.Count)
                               pageTexts = doc.Pages(0).Texts.Select(Function(t) t.Text).ToList()
                               f.Close()
                           End Sub)
                ' Each string must match one whole text item on the page, not part of one.
                For Each s In {"振替伝票", "青色商店", "04/15", "1,000", "32", "事業主貸", "23,456", "70", "消耗品費", "11", "現金"}
                    Assert.Contains(s, pageTexts)
                Next
                frm.Dispose()
            End Sub)
    End Sub

End Class
