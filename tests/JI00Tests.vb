Imports System.Text.RegularExpressions

'売掛帳・買掛帳・銀行勘定帳（JI00_6.exe "0" / "1" / "2"）
'Rep_06 と画面は起動時の引数（Environment.GetCommandLineArgs()(1)）で帳票を決めるので、帳票を作るテストは
'メニューと同じくプログラムを引数付きのプロセスとして起動し、xdotool で画面を操作して、
'REP_06 の行と print\ に書かれたページの画像を確かめる。入力の誤りは引数に関係しないので同じプロセスで試す。
Public Class JI00Tests

    ''' <summary>
    ''' Running slip number shared by every Siwake call. AddMember resets it and Siwake increments
    ''' it before inserting, so DENPYO_SYL is 1, 2, 3 and so on within each fresh database.
    ''' </summary>
    Private Shared syl As Integer

    Private Shared Sub Kamoku(mcd As Integer, name As String, zan As Integer)
        ' mcd is the four-digit account code and KAMOKU_CD is its first two digits, so 1400 is
        ' stored with KAMOKU_CD 14 and HOJYO_CD 0; zan goes to KAMOKU_ZAN.
        Exec("INSERT INTO MST_KAMOKU (KAIINN_NO,KAIINN_SNO,MKAMOKU_CD,KAMOKU_CD,HOJYO_CD,KAMOKU_NAME,KAMOKU_ZAN,KAMOKU_HOJYO,KAMOKU_KISYUZAN,KAMOKU_YOBI1,KAMOKU_YOBI5) VALUES (123,1,?,?,0,?,?,0,0,0,0)",
             mcd, mcd \ 100, name, zan)
    End Sub

    Private Shared Sub Aite(mcd As Integer, cd As Integer, name As String, kisyuzan As Integer)
        Exec("INSERT INTO MST_AITESAKI (KAIINN_NO,KAIINN_SNO,KAMOKU_CD,AITESAKI_CD,AITESAKI_NAME,KAMOKU_KISYUZAN) VALUES (123,1,?,?,?,?)", mcd, cd, name, kisyuzan)
    End Sub

    '仕訳１件（date は yyyymmdd、科目は４桁）
    Private Shared Sub Siwake(dt As Integer, kari As Integer, kasi As Integer, kingaku As Integer, aite As Integer)
        syl += 1
        ' The date is split arithmetically: 20240210 gives year 2024, month 20240210 \ 100 Mod 100
        ' = 2 and day 10. Each account is stored whole in the MKAMOKU column and as its first two
        ' digits in KAMOKU (1400 gives 14), always with HOJYO 0.
        Exec("INSERT INTO DAT_SIWAKE (KAIINN_NO,KAIINN_SNO,DENPYO_NEN,DENPYO_TUKI,DENPYO_HI,DENPYO_DATE,DENPYO_SYL,KARI_MKAMOKU_CD,KARI_KAMOKU_CD,KARI_HOJYO_CD,KASI_MKAMOKU_CD,KASI_KAMOKU_CD,KASI_HOJYO_CD,DENPYO_KINGAKU,AITESAKI_CD) VALUES (123,1,?,?,?,?,?,?,?,0,?,?,0,?,?)",
             dt \ 10000, dt \ 100 Mod 100, dt Mod 100, dt, syl, kari, kari \ 100, kasi, kasi \ 100, kingaku, aite)
    End Sub

    '会員 123-1（2024年度、1月始まり）
    Private Shared Sub AddMember()
        NewDatabase()
        syl = 0
        Exec("INSERT INTO MST_KAIINN (KAIINN_NO,KAIINN_SNO,KAIINN_OUT,KAIINN_SYOUGOU,KAIINN_NEN,KAIINN_KISYUBI) VALUES (123,1,1,'青空商店',2024,101)")
        Kamoku(1100, "現金", 0)
    End Sub

    Private Shared Function Sh(cmd As String) As String
        ' The command is wrapped in double quotes for sh -c, so callers quote inner arguments with
        ' single quotes. Only stdout is redirected, and it is read to the end before WaitForExit
        ' so a full pipe cannot block the child.
        Dim psi As New ProcessStartInfo("/bin/sh", "-c """ & cmd & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p = Process.Start(psi)
            Dim out = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return out
        End Using
    End Function

    '名前の付いた X のウィンドウ（フォームとそのボタン・ラベル）の画面上の位置と大きさ
    Private Shared Function Windows() As Dictionary(Of String, Rectangle)
        Dim wins As New Dictionary(Of String, Rectangle)
        ' Matches xwininfo tree lines such as a window named "印刷" with size 120x30+0+0 followed by
        ' +400+300. \S* skips the relative offset, so the rectangle is (400, 300, 120, 30) at
        ' absolute screen position. A later window with the same name overwrites an earlier one.
        For Each m As Match In Regex.Matches(Sh("xwininfo -root -tree"), """(.+)"": \([^)]*\)\s+(\d+)x(\d+)\S*\s+\+?(-?\d+)\+(-?\d+)")
            wins(m.Groups(1).Value) = New Rectangle(CInt(m.Groups(4).Value), CInt(m.Groups(5).Value), CInt(m.Groups(2).Value), CInt(m.Groups(3).Value))
        Next
        Return wins
    End Function

    Private Shared Sub ClickAt(x As Integer, y As Integer)
        ' Moves and clicks in one xdotool call, then waits 300 ms so the program can react before
        ' the next step reads the screen.
        Sh("xdotool mousemove " & x & " " & y & " click 1")
        Threading.Thread.Sleep(300)
    End Sub

    Private Shared Sub ClickOn(name As String)
        ' Throws if no window has exactly this name. For the rectangle (400, 300, 120, 30) the
        ' click lands at 460, 315.
        Dim r = Windows()(name)
        ClickAt(r.X + r.Width \ 2, r.Y + r.Height \ 2)
    End Sub

    '勘定科目の一覧（ラベル「勘定科目」の右）の先頭の科目を選ぶ
    Private Shared Sub ChooseFirstKamoku(w As Dictionary(Of String, Rectangle))
        ' Fixed offsets from the label's top-left corner: 177 pixels right and 8 down fall on the
        ' first list row, so they depend on the form's layout. The tests show the list holds only
        ' accounts that have counterparties, which makes 1400 the first entry here.
        ClickAt(w("勘定科目").X + 177, w("勘定科目").Y + 8)
    End Sub

    Private Shared Function WaitFor(cond As Func(Of Boolean)) As Boolean
        ' Polls every 200 ms for up to 40 seconds and returns False on timeout instead of
        ' throwing, so each caller asserts with its own message.
        Dim limit = Now.AddSeconds(40)
        Do Until cond()
            If Now > limit Then Return False
            Threading.Thread.Sleep(200)
        Loop
        Return True
    End Function

    ''' <summary>
    ''' メニューと同じく JI00_6.exe を引数付きで起動し、画面のタイトルを返す。before は開いた画面で
    ''' 印刷の前にする操作。印刷が書いたページの画像を返し、終了ボタンで閉じる。
    ''' </summary>
    Private Shared Function PrintByProgram(mode As String, before As Action(Of Dictionary(Of String, Rectangle)), ByRef title As String) As List(Of String)
        Dim folder = IO.Path.Combine(AppDir, "print")
        ' Removing the folder first means any png found later was written by this run.
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        ' mode becomes command-line argument 1, which selects the ledger. Running from AppDir
        ' makes the print folder appear there.
        Dim psi As New ProcessStartInfo("mono", "JI00_6.exe " & mode) With {.WorkingDirectory = AppDir, .UseShellExecute = False}
        Using p = Process.Start(psi)
            Try
                Assert.True(WaitFor(Function() Windows().Keys.Any(Function(k) k.StartsWith("青色会計ソフトVer6.0<"))), "画面が開かない")
                ' The full title, with the ledger name inside the angle brackets, is returned
                ' through title so the test can check which ledger the argument chose.
                title = Windows().Keys.First(Function(k) k.StartsWith("青色会計ソフトVer6.0<"))
                '画面が表示されてから操作する
                Assert.True(WaitFor(Function() Sh("xdotool search --onlyvisible --name 'Ver6.0<'") <> ""), "画面が表示されない")
                Threading.Thread.Sleep(500)
                ' Window positions are read again after the form is visible, so the before action
                ' and ClickOn get current coordinates.
                before(Windows())
                ClickOn("印刷")
                ' pngs is re-evaluated on every call and returns an empty list while the folder
                ' does not exist. Files are sorted by path so pages come back in file-name order.
                Dim pngs = Function() If(IO.Directory.Exists(folder), IO.Directory.GetFiles(folder, "*.png").OrderBy(Function(f) f).ToList(), New List(Of String))
                Assert.True(WaitFor(Function() pngs().Count > 0), "印刷されない")
                ' After the first page appears, waits one more second so later pages are written
                ' before the final count.
                Threading.Thread.Sleep(1000)
                ClickOn("終了")
                Assert.True(p.WaitForExit(20000), "終了しない")
                Return pngs()
            Finally
                ' Kills the program if an assertion failed before it exited, so a failing test
                ' does not leave it running on the display.
                If Not p.HasExited Then p.Kill()
            End Try
        End Using
    End Function

    Private Shared Function Rows() As List(Of String)
        ' Columns are joined in a fixed order. Null columns become empty text, which is why rows
        ' without an amount show two adjacent commas.
        Return Query("SELECT * FROM REP_06 ORDER BY SYLAL_NO").Rows.Cast(Of DataRow)().
            Select(Function(r) String.Join(",", r("AITESAKI_CD"), r("AITESAKI_NAME"), r("KFLG"), r("DENPYO_TUKI"), r("DENPYO_HI"), r("AITE_NAME"),
                                           r("NYUUKIN"), r("SYUKKINN"), r("ZANDAKA"), r("KURIKOSI"))).ToList()
    End Function

    <Fact>
    Public Sub 売掛帳は相手先ごとに繰越と明細と月ごとの小計と合計を書き相手先ごとの頁に印刷する()
        AddMember()
        Kamoku(1400, "売掛金", 0)
        Kamoku(5500, "売上", 1)
        ' Counterparty 1 has an opening balance of 50000 and counterparty 2 none. The debit of
        ' 1100 on 20240212 never touches 1400, so it must not appear.
        Aite(1400, 1, "甲商事", 50000)
        Aite(1400, 2, "乙物産", 0)
        Siwake(20240115, 1400, 5500, 110000, 1)     '範囲前：繰越へ
        Siwake(20240210, 1400, 5500, 22000, 1)
        Siwake(20240212, 1100, 5500, 9999, 1)       '売掛金でない仕訳
        Siwake(20240220, 1400, 5500, 33000, 2)
        Siwake(20240305, 1100, 1400, 50000, 1)

        Dim title As String = Nothing
        '印刷範囲の開始月を２月にする（月分～ の左の入力欄）
        Dim pages = PrintByProgram("0", Sub(w)
                                           ChooseFirstKamoku(w)
                                           ClickAt(w("月分～").X - 20, w("月分～").Y + 8)
                                           Sh("xdotool type 2")
                                       End Sub, title)

        ' With the start month at 2, the January 110000 is carried: 50000 + 110000 = 160000.
        ' February adds 22000 giving 182000, and the March credit of 50000 gives 132000; subtotals
        ' fall on the month's last day, 29 in the leap year 2024.
        Assert.Equal("青色会計ソフトVer6.0<売掛帳>", title)
        '甲商事の繰越は 50000 + 110000。借方は NYUUKIN、貸方は SYUKKINN、小計は明細のある月だけ
        Assert.Equal({"1,甲商事,0,2,10,売上,22000,,182000,160000",
                      "1,甲商事,3,2,29,小    計,22000,,182000,160000",
                      "1,甲商事,0,3,5,現金,,50000,132000,160000",
                      "1,甲商事,3,3,31,小    計,,50000,132000,160000",
                      "1,甲商事,2,12,31,合    計,22000,50000,132000,160000",
                      "2,乙物産,0,2,20,売上,33000,,33000,0",
                      "2,乙物産,3,2,29,小    計,33000,,33000,0",
                      "2,乙物産,2,12,31,合    計,33000,,33000,0"}, Rows())
        ' DISTINCT must yield a single pair, so every REP_06 row carries the same era year: 2024
        ' is Reiwa 6.
        Assert.Equal({"6,令和"}, Query("SELECT DISTINCT DENPYO_NEN || ',' || NENGOU FROM REP_06").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
        ' One page per counterparty.
        Assert.Equal(2, pages.Count)
    End Sub

    '明細の領域（見出しの下）で、金額の左の欄と右の欄に印字のある画素の数（横いっぱいの罫線の行は数えない）
    Private Shared Function AmountInk(png As String) As (Left As Integer, Right As Integer)
        Dim l = 0, r = 0
        Using bmp As New Bitmap(png)
            ' Only the red channel is tested; a pixel counts as ink when R is below 128.
            Dim dark = Function(x As Integer, y As Integer) bmp.GetPixel(x, y).R < 128
            For y = 280 To bmp.Height - 1
                ' Copies y so each lambda captures this row's value.
                Dim row = y
                ' A row with more than 450 dark pixels among x 100 to 999 is taken as a full-width
                ' rule and skipped.
                If Enumerable.Range(100, 900).Count(Function(x) dark(x, row)) > 450 Then Continue For
                ' At 150 dpi, 0.5 + 2.75 inches is 487.5 pixels and 0.5 + 4.0625 is about 684, so
                ' each band starts just inside its column and spans 165 pixels.
                l += Enumerable.Range(490, 165).Count(Function(x) dark(x, row))       'Rep_06 の txtNYUUKIN（左端 0.5+2.75 インチ、150dpi）
                r += Enumerable.Range(687, 165).Count(Function(x) dark(x, row))       'txtSYUKKINN（左端 0.5+4.0625 インチ）
            Next
        End Using
        Return (l, r)
    End Function

    <Fact>
    Public Sub 買掛帳は貸方残で仕入を仕入金額の欄に印刷する()
        AddMember()
        Kamoku(3100, "買掛金", 1)
        Kamoku(5700, "仕入", 0)
        Aite(3100, 1, "丙製作所", 30000)
        ' Credit balance account: opening 30000 plus the 40000 purchase credited to 3100 gives
        ' 70000, and the amount lands in SYUKKINN.
        Siwake(20240120, 5700, 3100, 40000, 1)

        Dim title As String = Nothing
        ' The month range stays at its defaults of 01 to 12, so only the account is chosen before
        ' printing.
        Dim pages = PrintByProgram("1", AddressOf ChooseFirstKamoku, title)

        Assert.Equal("青色会計ソフトVer6.0<買掛帳>", title)
        Assert.Equal({"1,丙製作所,0,1,20,仕入,,40000,70000,30000",
                      "1,丙製作所,3,1,31,小    計,,40000,70000,30000",
                      "1,丙製作所,2,12,31,合    計,,40000,70000,30000"}, Rows())
        '貸方（SYUKKINN）の仕入は Rep_06 が入れ替えて左の［仕入金額］に出し、右の［支払金額］は空
        Assert.Single(pages)
        Dim ink = AmountInk(pages(0))
        ' Over 300 dark pixels in the left band is taken as a printed amount.
        Assert.True(ink.Left > 300, "仕入金額の欄が空")
        Assert.Equal(0, ink.Right)
    End Sub

    <Fact>
    Public Sub 枝番と月の誤りを断り相手先の無い科目は何も印刷せず_科目は選ぶまで印刷しない()
        AddMember()
        Kamoku(1400, "売掛金", 0)
        ' A leftover REP_06 row. The final Assert.Empty shows the print attempts clear the table
        ' even though nothing is printed.
        Exec("INSERT INTO REP_06 (SYLAL_NO, KFLG, ZANDAKA) VALUES (1, 0, 0)")
        Dim folder = IO.Path.Combine(AppDir, "print")
        ' Counts every file in the print folder; the count before and after must match, so no page
        ' is written by any case.
        Dim printed = Function() If(IO.Directory.Exists(folder), IO.Directory.GetFiles(folder).Length, 0)
        Dim before = printed()
        OnUiThread(
            Sub()
                Dim frm = DefaultForm(GetType(JI00.frmJI00).Assembly, "frmJI00")
                ShowForm(frm)
                Assert.Equal({"01", "12", "1"}, {"txtTuki", "txtTuki2", "txtSNo"}.Select(Function(n) CType(Field(frm, n), TextBox).Text))
                Assert.Equal(0, CType(Field(frm, "lstKamoku"), ListBox).Items.Count)

                ' Each case gives start month, end month and term number in that order, with the
                ' single message expected. Term 2 does not exist, and 10 to 03 has the start after
                ' the end. The last case is valid input, but account 1400 has no counterparty yet.
                Dim cases = {({"", "12", "1"}, "開始月が指定されていません。"),
                             ({"01", "", "1"}, "終了月が指定されていません。"),
                             ({"13", "12", "1"}, "開始月の入力が不正です。"),
                             ({"01", "00", "1"}, "終了月の入力が不正です。"),
                             ({"01", "12", ""}, "枝番が指定されていません。"),
                             ({"01", "12", "2"}, "指定した枝番はありません。"),
                             ({"10", "03", "1"}, "開始月、終了月の入力が不正です。"),
                             ({"01", "12", "1"}, "印字対象データはありません。")}
                For Each c In cases
                    For i = 0 To 2
                        CType(Field(frm, {"txtTuki", "txtTuki2", "txtSNo"}(i)), TextBox).Text = c.Item1(i)
                    Next
                    ' Each click must produce exactly one message.
                    Assert.Equal({c.Item2}, Messages(Sub() CType(Field(frm, "cmdPrint"), Button).PerformClick()))
                Next

                '枝番を変えると一覧が読み直され、相手先のある科目が出ても、初めは選ばれていない
                Aite(1400, 1, "甲商事", 0)
                Dim lst = CType(Field(frm, "lstKamoku"), ListBox)
                ' The counterparty is added after the form opened. The list is reloaded only when
                ' validation sees a changed term, so switching to 2 and back to 1 forces the
                ' reload.
                For Each sno In {"2", "1"}
                    SetText(frm, "txtSNo", sno)
                    Raise(Field(frm, "txtSNo"), "OnValidating", New ComponentModel.CancelEventArgs())
                Next
                Assert.Equal(-1, lst.SelectedIndex)
                ' The preview button also requires an account to be chosen.
                Assert.Equal({"勘定科目が指定されていません。"}, Messages(Sub() CType(Field(frm, "cmdPrev"), Button).PerformClick()))
                '枝番を変えずに離れても、選んだ科目は残る
                lst.SelectedIndex = 0
                ' Validating again with the unchanged term 1 must not reload the list, so the
                ' selection survives.
                Raise(Field(frm, "txtSNo"), "OnValidating", New ComponentModel.CancelEventArgs())
                Assert.Equal(0, lst.SelectedIndex)
                frm.Dispose()
            End Sub)
        Assert.Equal(before, printed())
        Assert.Empty(Rows())
    End Sub

End Class
