''' <summary>
''' 振替伝票（sprdFurikae）の行の読み込み・変更・行削除・摘要の設定。
''' </summary>
Partial Public Class FrmJ300

#Region "振替伝票の１行をオブジェクトに設定"
    ''' <summary>
    ''' sprdFurikae の iRow 行を objFurikae に移す。科目コードは４桁（"55" は "5500"、空欄は ""）、
    ''' 数値の空欄は 0。LeaveCellフラグの空欄は未チェック（-1）とする。
    ''' </summary>
    Public Sub SetFurikaeObj(ByVal iRow As Integer, ByVal objFurikae As clsFurikaeData)
        ' Columns are read by fixed index, and column 9 is skipped. The month-day comes from Text,
        ' so it is the displayed string, while every other field comes from Value. fnLoadDay's
        ' fnSetFurikaeRow writes the same layout, so the two must change together.
        Dim sheetView As FarPoint.Win.Spread.SheetView = sprdFurikae.Sheets(0)

        With objFurikae
            .月日 = sheetView.Cells(iRow, 0).Text
            .金額 = CDec(common.NCK(sheetView.Cells(iRow, 1).Value, "0"))
            .コマンド = common.NCK(sheetView.Cells(iRow, 2).Value, "")
            .借方4桁コード = fnKamoku4(common.NCK(sheetView.Cells(iRow, 3).Value, ""))
            .借方科目 = common.NCK(sheetView.Cells(iRow, 4).Value, "")
            .貸方4桁コード = fnKamoku4(common.NCK(sheetView.Cells(iRow, 5).Value, ""))
            .貸方科目 = common.NCK(sheetView.Cells(iRow, 6).Value, "")
            .摘要 = common.NCK(sheetView.Cells(iRow, 7).Value, "")
            .軽減税率コード = common.NCK(sheetView.Cells(iRow, 8).Value, "")
            .相手先コード = CLng(common.NCK(sheetView.Cells(iRow, 10).Value, "0"))
            .税区分コード = CInt(common.NCK(sheetView.Cells(iRow, 11).Value, "0"))
            .税区分 = common.NCK(sheetView.Cells(iRow, 12).Value, "")
            .摘要コード = CLng(common.NCK(sheetView.Cells(iRow, 13).Value, "0"))
            ' The flag holds -1 until sprdFurikae_LeaveCell's row check passes and writes 0 into
            ' column 14. A row that has never left that check therefore reads back as -1.
            .LeaveCellFlg = CInt(common.NCK(sheetView.Cells(iRow, 14).Value, "-1"))
            .日付 = common.NCK(sheetView.Cells(iRow, 15).Value, "")
            .伝票シリアル番号 = CLng(common.NCK(sheetView.Cells(iRow, 16).Value, "0"))
        End With
    End Sub

    '科目コードを４桁に（"55" → "5500"、空欄は ""）
    Private Function fnKamoku4(ByVal code As String) As String
        code = Trim(code)
        ' Because Or evaluates both sides, Len runs even on a blank code. A two-digit code such as
        ' "55" becomes "5500", and a four-digit "5502" is returned unchanged. A one-digit "5"
        ' becomes "500", because only the length is tested.
        If code = "" Or Len(code) > 2 Then Return code
        Return code & "00"
    End Function
#End Region

#Region "振替伝票の変更"
    ''' <summary>
    ''' 打ち直したのが科目コード（列3・5）なら科目コード変更（1）とし、そのセルを離れるときのチェックで
    ''' 摘要・相手先・税区分を消させる。ほかの列を打ったら 0 に戻す（前の科目コードの変更を持ち越さない）。
    ''' 打った行は未チェック（列14 = -1）にする。最後の行（空行）に打ったら次の空行を足す。
    ''' </summary>
    Private Sub sprdFurikae_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprdFurikae.Change
        ' Any edit marks the row as unchecked again, so a row that passed before must pass
        ' sprdFurikae_LeaveCell's check once more.
        sprdFurikae.Sheets(0).Cells(e.Row, 14).Value = -1
        ' sprdFurikae_LeaveCell reads this flag and row. When a code cell of this same row is
        ' left, it may clear the tax and partner fields. Editing any other column drops the
        ' pending change, so moving on to a later column does not trigger that clearing.
        If e.Column = 3 Or e.Column = 5 Then
            gChangeKamokuCodeF = 1
            gChangeKamokuCodeRow = e.Row
        Else
            gChangeKamokuCodeF = 0
        End If
        ' There is always exactly one empty row at the bottom. cmdDelRow_Click, cmdKensaku_Click
        ' and fnSaveSiwake all treat the last row as that empty row.
        If e.Row = sprdFurikae.Sheets(0).RowCount - 1 Then
            sprdFurikae.Sheets(0).RowCount = sprdFurikae.Sheets(0).RowCount + 1
        End If
    End Sub
#End Region

#Region "行削除"
    ''' <summary>
    ''' 振替伝票のカーソル行を削除し、下の行を詰める。最後の行（空行）は削除しない。
    ''' 日計表のタブでは、カーソル行の入力を消す（fnClearNikkeiRow）。
    ''' </summary>
    Private Sub cmdDelRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelRow.Click
        Dim sheetView As FarPoint.Win.Spread.SheetView = sprdFurikae.Sheets(0)
        Dim iRow As Integer = sheetView.ActiveRowIndex
        Dim iCol As Integer

        ' Tab 0 holds sprdNikkei. There, rows belong to accounts, so they are only cleared and
        ' never removed.
        If TabControl1.SelectedIndex = 0 Then
            Call fnClearNikkeiRow(sprdNikkei.Sheets(0).ActiveRowIndex)
            Exit Sub
        End If
        ' This exits when there is no active row (-1) or the cursor is on the trailing empty row.
        If iRow < 0 Or iRow >= sheetView.RowCount - 1 Then Exit Sub
        ' Every column is copied, including the serial number in column 16, so the hidden data
        ' moves with its row. For example, with RowCount 5 and row 1 deleted, rows 2 to 4 move to
        ' 1 to 3. RowCount then drops to 4, and the copied empty row becomes the new trailing row.
        For r As Integer = iRow To sheetView.RowCount - 2
            For iCol = 0 To sheetView.ColumnCount - 1
                sheetView.Cells(r, iCol).Value = sheetView.Cells(r + 1, iCol).Value
            Next iCol
        Next r
        sheetView.RowCount = sheetView.RowCount - 1
        '詰めた行の文字色を、行を離れたときの色に戻す
        sheetView.Cells(iRow, 0, sheetView.RowCount - 1, 7).ForeColor = Color.Black
        sheetView.Cells(iRow, 2, sheetView.RowCount - 1, 2).ForeColor = Color.SlateGray
    End Sub
#End Region

#Region "摘要の設定（摘要欄の右クリック）"
    ''' <summary>
    ''' 振替伝票の摘要欄（列7）、日計表の摘要欄（列4、入力できる科目の行）を右クリックすると、
    ''' その行の摘要の設定（frmTekiyou）を開く。
    ''' </summary>
    Private Sub sprdFurikae_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprdFurikae.CellClick, sprdNikkei.CellClick
        Dim frmTekiyou As frmTekiyou
        ' One handler serves both sheets. The 摘要 column is 4 on sprdNikkei and 7 on sprdFurikae.
        Dim bNikkei As Boolean = (sender Is sprdNikkei)

        ' Or evaluates every test, and a header click gives a negative row.
        If e.Button <> MouseButtons.Right Or e.Column <> If(bNikkei, 4, 7) Or e.Row < 0 Then Exit Sub
        ' And does not short-circuit, so fnNikkeiInputRow also runs for sprdFurikae clicks. It
        ' returns False for rows at or past glOutRow before reading any cell.
        If bNikkei And fnNikkeiInputRow(e.Row) = False Then Exit Sub
        ' The clicked cell becomes the active cell before the dialog opens. bNikkei is handed to
        ' the dialog with it.
        CType(sender, FarPoint.Win.Spread.FpSpread).Sheets(0).SetActiveCell(e.Row, e.Column)
        frmTekiyou = New frmTekiyou
        frmTekiyou.bNikkei = bNikkei
        frmTekiyou.ShowDialog()
        frmTekiyou.Dispose()
    End Sub
#End Region

#Region "科目一覧"
    ''' <summary>
    ''' 会員の科目（親科目を除く）を科目コード順に、１行10科目ずつ「コード 科目名」で表示する。
    ''' コードは入力する形（補助のない科目は２桁）。
    ''' </summary>
    Private Sub cmdListDisp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdListDisp.Click
        Dim cnDB As New OleDb.OleDbConnection
        Dim cmdDB As OleDb.OleDbCommand
        Dim drDB As OleDb.OleDbDataReader
        Dim strSQL As String
        Dim sheetView As FarPoint.Win.Spread.SheetView = sprdKamokuItiran.Sheets(0)
        Dim idx As Integer = 0
        Dim sCode As String

        cnDB.ConnectionString =
                    "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" &
                    Application.StartupPath & "\aoiro6_h.mdb"

        strSQL = ""
        strSQL = strSQL & "Select "
        strSQL = strSQL & "MKAMOKU_CD,"
        strSQL = strSQL & "KAMOKU_CD,"
        strSQL = strSQL & "HOJYO_CD,"
        strSQL = strSQL & "KAMOKU_NAME"
        strSQL = strSQL & " From MST_KAMOKU"
        strSQL = strSQL & " Where KAIINN_NO = ?"
        strSQL = strSQL & " And KAIINN_SNO = ?"
        ' Rows with KAMOKU_HOJYO = 1 are left out, so only accounts that are not parents are
        ' listed.
        strSQL = strSQL & " And KAMOKU_YOBI5 = 0"
        strSQL = strSQL & " And KAMOKU_HOJYO <> 1"
        strSQL = strSQL & " Order By MKAMOKU_CD"

        sheetView.RowCount = 0
        Try
            cnDB.Open()
            cmdDB = New OleDb.OleDbCommand(strSQL, cnDB)
            ' OleDb parameters are positional. They must be added in the same order as the ?
            ' marks: member number, then branch number.
            cmdDB.Parameters.AddWithValue("?", commonApp.objKaiinn.KaiinnNo)
            cmdDB.Parameters.AddWithValue("?", commonApp.objKaiinn.KaiinnSno)
            drDB = cmdDB.ExecuteReader
            Do While drDB.Read
                ' Accounts with HOJYO_CD 0 show their two-digit KAMOKU_CD, so 5 shows as "05". The
                ' others show the four-digit MKAMOKU_CD, such as "5502".
                If CInt(common.NCK(drDB("HOJYO_CD").ToString, "0")) = 0 Then
                    sCode = Format(CInt(common.NCK(drDB("KAMOKU_CD").ToString, "0")), "00")
                Else
                    sCode = Format(CInt(common.NCK(drDB("MKAMOKU_CD").ToString, "0")), "0000")
                End If
                ' A new sheet row is added at every tenth entry. Entry idx goes to row idx \ 10,
                ' column idx Mod 10, so entry 23 lands in row 2, column 3.
                If idx Mod 10 = 0 Then
                    sheetView.RowCount = sheetView.RowCount + 1
                End If
                sheetView.Cells(idx \ 10, idx Mod 10).Value = sCode & " " & common.NCK(drDB("KAMOKU_NAME").ToString, "")
                idx = idx + 1
            Loop
            cnDB.Close()
        Catch ex As Exception
            ' On error the panel is not shown, and the sheet may hold a partial list.
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
            Exit Sub
        End Try

        pnlKamokuItiran.Left = TabControl1.Left
        pnlKamokuItiran.Visible = True
        pnlKamokuItiran.BringToFront()
    End Sub

    Private Sub cmdCloseItiran_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCloseItiran.Click
        pnlKamokuItiran.Visible = False
    End Sub
#End Region

#Region "コマンド欄の表示"
    Private Sub chkDispCommad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDispCommad.Click
        sprdFurikae.Sheets(0).Columns.Get(2).Visible = chkDispCommad.Checked
    End Sub
#End Region

#Region "検索"
    ''' <summary>
    ''' 振替伝票に表示している伝票から、入力した文字を科目コード・科目名・摘要（列3～7）に含む行を、
    ''' カーソル行の次の行から探し（最後まで行けば先頭から）、その行のその欄へカーソルを移す。
    ''' </summary>
    Private Sub cmdKensaku_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKensaku.Click
        Dim sheetView As FarPoint.Win.Spread.SheetView = sprdFurikae.Sheets(0)
        Dim sKey As String
        Dim iRow As Integer
        Dim iCol As Integer

        sKey = Trim(InputBox("検索する科目コード・科目名・摘要", "青色会計ソフトVer6.0"))
        If sKey = "" Then Exit Sub

        For i As Integer = 1 To sheetView.RowCount - 1
            ' The modulo skips the trailing empty row and wraps to the top. With RowCount 6 and
            ' the cursor on row 3, the rows searched are 4, 0, 1, 2 and then 3 itself. With
            ' RowCount 1 the loop does not run, and "not found" is reported.
            iRow = (sheetView.ActiveRowIndex + i) Mod (sheetView.RowCount - 1)
            For iCol = 3 To 7
                ' Columns 3 to 7 are tested in order, so the first match in that order takes the
                ' cursor.
                If InStr(1, common.NCK(sheetView.Cells(iRow, iCol).Value, ""), sKey) > 0 Then
                    TabControl1.SelectedIndex = 1
                    ' This passes the old and new cell and the same cursor colour that
                    ' sprdFurikae_LeaveCell paints.
                    Spread.sbSetActiveCell(sheetView, sheetView.ActiveRowIndex, sheetView.ActiveColumnIndex, iRow, iCol, ColorTranslator.FromOle(RGB(249, 255, 227)))
                    sprdFurikae.ShowRow(0, iRow, FarPoint.Win.Spread.VerticalPosition.Center)
                    sprdFurikae.Focus()
                    Exit Sub
                End If
            Next iCol
        Next i
        MessageBox.Show("該当する伝票は、見つかりません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub
#End Region

#Region "印刷プレビュー"
    ''' <summary>
    ''' 振替伝票に表示している伝票（金額か科目のある行）を Rep_Furikae でプレビューする。
    ''' </summary>
    Private Sub cmdPrintFurikae_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintFurikae.Click
        Dim sheetView As FarPoint.Win.Spread.SheetView = sprdFurikae.Sheets(0)
        Dim objFurikae As New clsFurikaeData
        Dim tbFurikae As New DataTable
        Dim rep As New Rep_Furikae

        tbFurikae.Columns.Add("TUKIHI", GetType(String))
        tbFurikae.Columns.Add("KINGAKU", GetType(Decimal))
        tbFurikae.Columns.Add("KARI_CD", GetType(String))
        tbFurikae.Columns.Add("KARI_NAME", GetType(String))
        tbFurikae.Columns.Add("KASI_CD", GetType(String))
        tbFurikae.Columns.Add("KASI_NAME", GetType(String))
        tbFurikae.Columns.Add("TEKIYOU", GetType(String))
        ' The trailing empty row is included here, but the filter below drops it along with any
        ' other row that has no amount and no codes.
        For iRow As Integer = 0 To sheetView.RowCount - 1
            SetFurikaeObj(iRow, objFurikae)
            If objFurikae.金額 <> 0 Or objFurikae.借方4桁コード <> "" Or objFurikae.貸方4桁コード <> "" Then
                ' The codes are printed as typed in columns 3 and 5, such as "55", and not in the
                ' four-digit form held in objFurikae.
                tbFurikae.Rows.Add(objFurikae.月日, objFurikae.金額,
                                   common.NCK(sheetView.Cells(iRow, 3).Value, ""), objFurikae.借方科目,
                                   common.NCK(sheetView.Cells(iRow, 5).Value, ""), objFurikae.貸方科目,
                                   objFurikae.摘要)
            End If
        Next iRow

        ' The report reads the rows through a DataTableReader over the table built above.
        rep.DataSource = tbFurikae.CreateDataReader()
        rep.Run()
        FrmPreview.ARViewer1.Document = rep.Document
        FrmPreview.ShowDialog()
        ' The report is disposed only after the modal preview has closed.
        rep.Dispose()
    End Sub
#End Region

End Class
