' Handles input on the transfer-voucher form, mainly the grid's LeaveCell handler, which checks
' and fills a row as the cursor leaves a cell. The handler copies the row into a clsFurikaeData
' object through SetFurikaeObj. It then acts according to the column being left: it checks account
' codes, expands a command key or checks the date against the display range. Afterwards it reads
' the row again and runs fnCheckFurikaeRow2 when the cursor moves to another row. Setting e.Cancel
' keeps the cursor in place, and gChangeKamokuCodeF with gChangeKamokuCodeRow is state that the
' handler reads and resets.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports FarPoint.Win.Spread.Column
Imports FarPoint.Win.Spread.Row
Imports FarPoint.Win.SuperEdit
Imports System.ComponentModel

Partial Public Class FrmJ300
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Several branches leave through Exit Sub, and every such exit also skips the cursor highlight
    ''' at the end of the handler.
    ''' </summary>
    Private Sub sprdFurikae_LeaveCell(ByVal sender As Object, ByVal e As LeaveCellEventArgs) Handles sprdFurikae.LeaveCell
        '対象シートを設定
        Dim sprdFuri As New SheetView
        sprdFuri = sprdFurikae.Sheets(0)

        '結果
        Dim iRetCode As Integer

        Dim tCheck As String = ""
        Dim tCurrentDate As String = ""
        '360 2019/10/13 変更-------------------------------------------開始
        Dim frmTekiyou As frmTekiyou
        '360 2019/10/13 変更-------------------------------------------終了

        Dim objFurikae As New clsFurikaeData
        Dim objCmd = New clsCommand

        ' A sheet with only one row is skipped entirely, so no checks or highlight happen.
        If sprdFurikae.Sheets(0).RowCount = 1 Then
            Exit Sub
        End If

        '2019/10/17 add
        If e.Row < 0 Then
            Exit Sub
        End If

        ' Fore colors are reset only when moving to another row, which removes the red left by a
        ' failed row check before the row is checked again below.
        If e.Row <> e.NewRow Then
            sprdFuri.Cells(e.Row, 0, e.Row, 7).ForeColor = Color.Black
            sprdFuri.Cells(e.Row, 2, e.Row, 2).ForeColor = Color.SlateGray
        End If
        'オブジェクトに内容を移す
        SetFurikaeObj(e.Row, objFurikae)

        ' Columns 3 and 5 hold the debit and credit account codes, and the column right after each
        ' holds that account's name.
        If e.Column = 3 Or e.Column = 5 Then

            tCheck = common.NCK(sprdFuri.Cells(e.Row, e.Column).Value, "")
            If tCheck <> "" Then
                '科目コードが存在するかチェック
                iRetCode = commonApp.fnApp_GetKamokuInfo_Not_Oyakamoku(lblKaiinnNo.Text, txtSNo.Text, tCheck)
                ' A nonzero result means no usable account; clearing the code and name and
                ' cancelling keeps the cursor in the cell until a valid code or a blank is
                ' entered.
                If iRetCode <> 0 Then
                    MessageBox.Show("科目コードが存在しません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    sprdFuri.Cells(e.Row, e.Column).Value = ""
                    sprdFuri.Cells(e.Row, e.Column + 1).Value = ""
                    e.Cancel = True
                    Exit Sub
                Else
                    ' The lookup leaves its result in commonApp.objKamoku, so the name is read
                    ' from there right after the call.
                    sprdFuri.Cells(e.Row, e.Column + 1).Value = commonApp.objKamoku.Kamoku_Name
                End If
            Else
                ' 2018/09/27 エクセルでコピペした時に項目が消えない不具合対応★★★
                sprdFuri.Cells(e.Row, e.Column + 1).Value = ""
            End If

            ' Runs only while the flag is 1 and only for the row recorded in gChangeKamokuCodeRow.
            If gChangeKamokuCodeF = 1 And e.Row = gChangeKamokuCodeRow Then
                '2019/10/21 流用時の動き
                Dim iRetCheckSyuusi As Integer = KamokuCheck.fnchkSyuusiKamoku(commonApp.objKaiinn.KaiinnNo, commonApp.objKaiinn.KaiinnSno, tCheck)
                Dim iRetCheckAiteAri As Integer = KamokuCheck.fnchkAiteAriKamoku(commonApp.objKaiinn.KaiinnNo, commonApp.objKaiinn.KaiinnSno, tCheck)

                ' Clears when the account fails the income/expense check for the member's Zeikubun
                ' (1 with a result of 1, or 2 with any nonzero result), when fnchkAiteAriKamoku
                ' returns nonzero, or when column 10 or 11 holds something other than "0".
                If (commonApp.objKaiinn.Zeikubun = 1 And iRetCheckSyuusi = 1) Or (commonApp.objKaiinn.Zeikubun = 2 And iRetCheckSyuusi <> 0) Or iRetCheckAiteAri <> 0 Or
                common.NCK(sprdFuri.Cells(e.Row, 10).Value, "0") <> "0" Or common.NCK(sprdFuri.Cells(e.Row, 11).Value, "0") <> "0" Then
                    '集計科目なら、消費税区分等をクリアする
                    sprdFuri.Cells(e.Row, 7).Value = "" '消費税区分
                    sprdFuri.Cells(e.Row, 10).Value = "" '相手先区分
                    sprdFuri.Cells(e.Row, 11).Value = "" '相手先区分
                    sprdFuri.Cells(e.Row, 12).Value = "" '仮払・仮受区分
                    sprdFuri.Cells(e.Row, 13).Value = "" '傾斜区分
                    ' The flag is cleared only when fields were actually cleared. Otherwise it
                    ' stays 1 for the row's next code cell.
                    gChangeKamokuCodeF = 0
                End If

            End If
            '2019/07/22 add
            If objFurikae.借方4桁コード <> "" And objFurikae.貸方4桁コード <> "" And objFurikae.軽減税率コード = "" Then
                Dim iRetCheckSyuusi As Integer
                Dim tKamoku As String = ""
                ' Uses the codes as read before this event's lookups. A result of -1 shows the
                ' current Err text and 2 skips the lookup. Any other value looks up the account
                ' returned in tKamoku and copies its reduced-tax code into column 8.
                iRetCheckSyuusi = KamokuCheck.fnchkBothSyuusi(commonApp.objKaiinn.KaiinnNo, commonApp.objKaiinn.KaiinnSno, objFurikae.借方4桁コード, objFurikae.貸方4桁コード, tKamoku)
                If iRetCheckSyuusi = -1 Then
                    MessageBox.Show(Err.Description)

                ElseIf iRetCheckSyuusi = 2 Then
                    GoTo conti
                Else
                    '科目があるか確認
                    iRetCheckSyuusi = commonApp.fnApp_GetKamokuInfo(commonApp.objKaiinn.KaiinnNo, commonApp.objKaiinn.KaiinnSno, tKamoku)
                    sprdFurikae.ActiveSheet.Cells(e.Row, 8).Value = commonApp.objKamoku.KeigenZeiritu_cd
                End If
conti:
            End If
            'frmTekiyouをポップアップさせる
            If e.Column = 5 And e.NewColumn = 7 Then
                '摘要をセット
                If common.NCK(sprdFuri.Cells(e.Row, 7).Value, "") = "" Then
                    '2017/01/18 仕訳 摘要が空白の場合、摘要選択画面を起動する
                    ' 前月より貼り付け (DXX_新仕訳画面)で貼り付けしないものは、摘要選択画面起動
                    frmTekiyou = New frmTekiyou
                    ' Opened modally only when leaving the credit code toward column 7 while
                    ' column 7 is still empty; the dialog is disposed as soon as it closes.
                    frmTekiyou.ShowDialog()
                    frmTekiyou.Dispose()
                End If
                '2017/01/18 仕訳 摘要が空白の場合、摘要選択画面を起動する
            End If

        ElseIf e.Column = 7 Then
            ' Emptying column 7 also clears columns 10 through 13.
            If objFurikae.摘要 = "" Then '360 2019/10/10 変更

                '摘要が空になったら消費税額、消費税、課税売上をクリア
                sprdFuri.Cells(e.Row, 10).Value = ""
                sprdFuri.Cells(e.Row, 11).Value = ""
                sprdFuri.Cells(e.Row, 12).Value = ""
                sprdFuri.Cells(e.Row, 13).Value = ""
            End If '------------------------------------------------------------------------360 2019/10/10 変更
        ElseIf e.Column = 2 And objFurikae.コマンド <> "" Then

            ' A result of -1 leaves at once without the row check or the highlight. A result of 1
            ' only reports that no command was found, and 0 fills the row from objCmd.
            iRetCode = fnSelectSiwakeKey(objFurikae.コマンド, objCmd)
            If iRetCode = -1 Then Exit Sub

            If iRetCode = 1 Then
                iRetCode = MessageBox.Show("該当するコマンドは、見つかりません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf iRetCode = 0 Then
                ' Each code is written first and its name is looked up after it; a failed lookup
                ' blanks the name but keeps the code.
                sprdFuri.Cells(e.Row, 3).Value = objCmd.借方4桁コード
                iRetCode = commonApp.fnApp_GetKamokuInfo_Not_Oyakamoku(commonApp.objKaiinn.KaiinnNo, commonApp.objKaiinn.KaiinnSno, objCmd.借方4桁コード)
                If iRetCode = 0 Then
                    sprdFuri.Cells(e.Row, 4).Value = commonApp.objKamoku.Kamoku_Name
                Else
                    sprdFuri.Cells(e.Row, 4).Value = ""
                End If

                sprdFuri.Cells(e.Row, 5).Value = objCmd.貸方4桁コード
                iRetCode = commonApp.fnApp_GetKamokuInfo_Not_Oyakamoku(commonApp.objKaiinn.KaiinnNo, commonApp.objKaiinn.KaiinnSno, objCmd.貸方4桁コード)
                If iRetCode = 0 Then
                    sprdFuri.Cells(e.Row, 6).Value = commonApp.objKamoku.Kamoku_Name
                Else
                    sprdFuri.Cells(e.Row, 6).Value = ""
                End If

                sprdFuri.Cells(e.Row, 11).Value = objCmd.税区分コード
                sprdFuri.Cells(e.Row, 10).Value = objCmd.相手先コード
                sprdFuri.Cells(e.Row, 7).Value = objCmd.摘要_伝票 '2019/01/15  摘要_行が無いため修正
                sprdFuri.Cells(e.Row, 8).Value = objCmd.軽減税率コード '2019/07/18 add

                '摘要が未入力なら傾斜区分クリア
                If sprdFuri.Cells(e.Row, 7).Value = "" Then
                    ' Column 13 gets 99999 when the command supplied text for column 7 and is
                    ' blanked otherwise.
                    sprdFuri.Cells(e.Row, 13).Value = "" '傾斜区分
                Else
                    sprdFuri.Cells(e.Row, 13).Value = "99999" '傾斜区分
                End If

            End If

        ElseIf e.Column = 0 And objFurikae.月日 <> "" Then
            '月日が設定されていること
            '日付の時
            If cmbHyoujiHani.Text = "日" Then
                '範囲外だったらエラー　訂正させる
                If sprdFuri.Cells(e.Row, 0).Text <> txtDenpyouTukihi.Text Then
                    ' In day mode the date cell must match the header date exactly, while month
                    ' mode compares only the first two characters. For example, with a header of
                    ' 04/15, an entry of 04/03 passes in month mode but fails in day mode.
                    MessageBox.Show("振替伝票の表示範囲を確認してください", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Question)
                    e.Cancel = True
                    Exit Sub
                End If
            ElseIf cmbHyoujiHani.Text = "月" Then
                '月の時
                '範囲外だったらエラー　訂正させる
                If Strings.Left(sprdFuri.Cells(e.Row, 0).Text, 2) <> Strings.Left(txtDenpyouTukihi.Text, 2) Then
                    MessageBox.Show("振替伝票の表示範囲を確認してください", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Question)
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If

        '変更後のデータを確認
        SetFurikaeObj(e.Row, objFurikae)
        'プレビュー行の色を設定
        Dim retP As Integer
        ' The row is checked only when the cursor leaves it. A result of -1 paints it red, stores
        ' -1 in column 14, scrolls it to the center and keeps the cursor on it.
        If e.Row <> e.NewRow Then
            retP = fnCheckFurikaeRow2(e.Row, objFurikae)
            If retP = -1 Then
                '次へ進ませない
                sprdFuri.Cells(e.Row, 0, e.Row, 7).ForeColor = Color.Red
                '訂正
                sprdFuri.Cells(e.Row, 14).Value = -1
                sprdFurikae.ShowRow(0, e.Row, VerticalPosition.Center)
                e.Cancel = True
                Exit Sub
            Else
                ' A value of 0 in column 14 marks a row that passed the check.
                sprdFuri.Cells(e.Row, 14).Value = 0
            End If
        End If

        '*
        '現在アクティブになっているセルに色を設定
        '*
        '初期化
        sprdFuri.Cells(0, 0, sprdFuri.RowCount - 1, sprdFuri.ColumnCount - 1).ResetBackColor()

        '2019/02/25  ｶｰｿﾙ色を e2ded8→fff9e3 変更
        sprdFuri.Cells(e.NewRow, e.NewColumn).BackColor = ColorTranslator.FromOle(RGB(249, 255, 227)) '2019/03/06 この色が正式

    End Sub

    Private Sub txtDenpyouTukihi_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtDenpyouTukihi.Validating
        Dim sDenpyouTukihi As String

        ' Blank text is left alone, and e.Cancel is never set here, so focus can always leave the
        ' box.
        If Trim(txtDenpyouTukihi.Text) <> "" Then

            Dim sYear As String = ""

            ' The year comes from the fiscal start date, the year label and the typed month/day
            ' together.
            sYear = commonApp.fnApp_ConvNen(commonApp.objKaiinn.Kisyunbi, lblNen.Text, txtDenpyouTukihi.Text)

            '/が指定されていない時は設定
            If InStr(1, txtDenpyouTukihi.Text, "/") = 0 Then
                ' Up to four digits are padded and split into month and day; for example, 415
                ' becomes 0415 and then year/04/15.
                If IsNumeric(txtDenpyouTukihi.Text) And Len(Trim(txtDenpyouTukihi.Text)) <= 4 Then
                    sDenpyouTukihi = Format(CInt(txtDenpyouTukihi.Text), "0000")
                    sDenpyouTukihi = sYear & "/" & Strings.Left(sDenpyouTukihi, 2) & "/" & Strings.Right(sDenpyouTukihi, 2)
                Else
                    ' Non-numeric text, or more than four digits, without a slash fails IsDate, so
                    ' the typed text is left unchanged.
                    sDenpyouTukihi = ""
                End If
            Else
                ' Text that contains a slash is taken as month/day and gets the year in front.
                sDenpyouTukihi = sYear & "/" & txtDenpyouTukihi.Text
            End If

            ' Text that does not form a valid date stays as typed.
            If IsDate(sDenpyouTukihi) Then
                ' Five characters from the sixth of yyyy/MM/dd give MM/dd. For example, "4/5" ends up as
                ' "04/05".
                txtDenpyouTukihi.Text = Mid(Format(CDate(sDenpyouTukihi), "yyyy/MM/dd"), 6, 5)
            End If


        End If

    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub
    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs) Handles Panel2.Paint

    End Sub

    ''' <summary>
    ''' Selecting the whole number on click lets a new value replace it by typing.
    ''' </summary>
    Private Sub txtSNo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSNo.MouseDown
        txtSNo.SelectAll()
    End Sub

    Private Sub txtSNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSNo.TextChanged
    End Sub

    ''' <summary>
    ''' Same whole-text selection as the voucher-number box, so a new date replaces the old one.
    ''' </summary>
    Private Sub txtDenpyouTukihi_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDenpyouTukihi.MouseDown
        txtDenpyouTukihi.SelectAll()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is disposed only on an explicit Dispose call, and the Finally block still
            ' disposes the base form if that throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
