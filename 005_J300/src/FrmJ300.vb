' Validates and moves journal rows between two FarPoint Spread sheets on this form: sprdFurikae
' (transfer entries) and sprdNikkei (the daily sheet). fnCheckFurikae walks the transfer rows,
' fills in account names, clears stale counterparty and tax cells, and then hands each row to
' fnCheckFurikaeRow2. fnCheckNikkeiRow2 applies similar checks to one daily-sheet row object.
' Dataset merges one transfer into the first matching daily row. fnKaji updates the cash labels
' that fnCalcHonjituGenkin later folds into today's cash balance. Every check reports its problem
' in a MessageBox and returns -1; the checks also share objKaiinn and the gChangeKamokuCode
' fields.
#Region ".NET 用名前空間のインポート"
Imports System.Data
#End Region
Partial Public Class FrmJ300
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to 1 when an account code has been retyped; fnCheckFurikae resets it to 0 after clearing
    ''' the dependent cells on gChangeKamokuCodeRow.
    ''' </summary>
    Public gChangeKamokuCodeF As Integer
    ''' <summary>
    ''' This is compared with the zero-based loop row of sprdFurikae sheet 0, so it must use the
    ''' same indexing.
    ''' </summary>
    Public gChangeKamokuCodeRow As Integer    '科目コードを打ち直した行
    ''' <summary>
    ''' This is the sprdNikkei row that receives the column 0 total of rows 0 to glInpRow - 1 in
    ''' fnCalcHonjituGenkin.
    ''' </summary>
    Dim glInpRow As Integer
    ''' <summary>
    ''' This is the sprdNikkei row that receives the column 0 total of rows glInpRow + 1 to glOutRow
    ''' - 1, so it must come after glInpRow.
    ''' </summary>
    Dim glOutRow As Integer
#Region "日計表のデータセットエラーチェック"
    ''' <summary>
    ''' Returns -1 at the first failed rule, after showing a warning, and returns 0 otherwise. The
    ''' rules differ depending on whether 現金以外4桁コード is filled.
    ''' </summary>
    Public Function fnCheckNikkeiRow2(ByVal iRow As Long, ByVal objNikkei As clsNikkeiData) As Integer
        Dim sMsg1 As String = ""
        Dim sMsg2 As String = ""

        '現金以外科目 
        If objNikkei.現金以外4桁コード <> "" Then
            ' Code checks on a non-cash counterpart apply only when 現金以外 is non-zero. A code
            ' paired with a zero amount passes.
            If objNikkei.現金以外 <> 0 Then
                ' The literal "1100" is the code that the message identifies as cash. It is the
                ' same pair, "11" + "00", that Dataset and fnKaji test.
                If objNikkei.現金以外4桁コード = "1100" Then
                    Beep()
                    MessageBox.Show("現金以外の科目に、現金の科目コードが設定されています。", _
                                    "青色会計ソフトVer6.0", MessageBoxButtons.OK, _
                                    MessageBoxIcon.Warning)
                    Return -1
                End If
                ' Putting the same code on both sides is rejected, for example "4100" against
                ' "4100".
                If objNikkei.左端科目4桁コード = objNikkei.現金以外4桁コード Then
                    Beep()
                    MessageBox.Show("借方／貸方に同一科目が設定されています。", _
                                    "青色会計ソフトVer6.0", MessageBoxButtons.OK, _
                                    MessageBoxIcon.Warning)
                    Return -1
                End If
            Else

            End If
        Else
            ' A non-zero amount with no counterpart code is allowed only when objKaiinn.Out is 0.
            ' Any other Out value rejects the row.
            If objNikkei.現金以外 <> 0 Then

                If objKaiinn.Out = 0 Then

                Else
                    Beep()
                    MessageBox.Show("現金以外の相手科目が設定されていません。", _
                                    "青色会計ソフトVer6.0", MessageBoxButtons.OK, _
                                     MessageBoxIcon.Warning)
                    Return -1

                End If

            End If
        End If
        ' Rows with 伝票数 of 2 or more skip the counterparty and tax checks and return 0
        ' immediately.
        If objNikkei.伝票数 < 2 Then
            If (objNikkei.現金 <> 0) Or (objNikkei.現金以外 <> 0) Then
                '相手先入力のチェック
                Dim wmode As Integer
                ' wmode is read as a level. A value of 2 rejects outright, and 1 or more requires
                ' 相手先コード to be non-zero. The message text placed in sMsg1 is not shown.
                wmode = KamokuCheck.fnchkBothAitesaki(objKaiinn.KaiinnNo, objKaiinn.KaiinnSno, _
                                            objNikkei.左端科目4桁コード, _
                                            objNikkei.現金以外4桁コード, sMsg1)

                ' The same wmode and vret rules appear in fnCheckFurikaeRow2, so a change here
                ' usually needs the same change there.
                If wmode = 2 Then
                    MessageBox.Show("借方、貸方の両方の科目に相手先の設定があるため、" + vbCrLf + "仕訳を入力することはできません", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return -1
                ElseIf (wmode >= 1) And (objNikkei.相手先コード = 0) Then
                    MessageBox.Show("相手先が設定されていません" + vbCrLf + "摘要欄でマウスの右ボタンをクリックし、摘要を設定してください", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return -1
                End If
                ' The tax check runs only when objKaiinn.Zeikubun is non-zero. When vret is 1 or
                ' more, a 税区分コード of 0 rejects the row.
                If objKaiinn.Zeikubun <> 0 Then

                    Dim vret As Integer
                    vret = KamokuCheck.fnchkBothSyuusi(objKaiinn.KaiinnNo, objKaiinn.KaiinnSno, _
                                                       objNikkei.左端科目4桁コード, _
                                                       objNikkei.現金以外4桁コード, sMsg2)

                    If vret = 2 Then
                        MessageBox.Show("消費税の課税対象となっているため" + vbCrLf + "借方と貸方の両方が収支科目となる仕訳を設定することはできません", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Return -1
                    ElseIf (vret >= 1) And (objNikkei.税区分コード = 0) Then
                        MessageBox.Show("消費税の区分が設定されていません" + vbCrLf + "摘要欄でマウスの右ボタンをクリックし、摘要を設定してください", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Return -1
                    End If
                End If
            End If
        Else

        End If

        ' Reached when every rule passed or when the tax and counterparty checks were skipped.
        Return 0
    End Function
#End Region
#Region "振替データセットエラーチェック"
    ''' <summary>
    ''' Scans sprdFurikae sheet 0 from the top. On the first failing row it stores that row in erRow
    ''' and returns -1. If no row fails, it returns 0 and leaves erRow untouched. Along the way it
    ''' writes account names into columns 4 and 6 and may clear columns 7 and 10 to 13.
    ''' </summary>
    Public Function fnCheckFurikae(ByRef erRow As Integer) As Integer

        Dim intRtn As Integer
        Dim iRow As Integer

        Dim sheetView As FarPoint.Win.Spread.SheetView
        Dim objFurikae As New clsFurikaeData
        sheetView = sprdFurikae.Sheets(0)

        Dim sMsg1 As String
        Dim sMsg2 As String

        sMsg1 = ""
        sMsg2 = ""

        ' The upper bound RowCount - 2 leaves the final sheet row out of the scan.
        For iRow = 0 To sprdFurikae.Sheets(0).RowCount - 2

            Call SetFurikaeObj(iRow, objFurikae)

            ' Rows whose LeaveCellFlg is false, or whose 金額 is 0, jump to the label at the end of
            ' the loop. They get neither name lookup nor validation.
            If objFurikae.LeaveCellFlg = vbFalse Then GoTo loop_fnCheckFurikae
            If objFurikae.金額 = 0 Then GoTo loop_fnCheckFurikae
            If objFurikae.借方4桁コード <> "" Then
                ' A non-zero return means the debit code was not found, and the scan stops at this
                ' row. On a zero return, objKamoku.Kamoku_Name is copied into column 4.
                intRtn = commonApp.fnApp_GetKamokuInfo_Not_Oyakamoku(lblKaiinnNo.Text, txtSNo.Text, objFurikae.借方4桁コード)
                If intRtn <> 0 Then '借方に存在する科目？
                    MessageBox.Show("借方科目コードが存在しません", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    fnCheckFurikae = -1
                    erRow = iRow
                    Exit Function
                Else
                    sheetView.Cells(iRow, 4).Value = objKamoku.Kamoku_Name
                End If
            Else
                sheetView.Cells(iRow, 4).Value = ""
            End If

            If objFurikae.貸方4桁コード <> "" Then
                intRtn = commonApp.fnApp_GetKamokuInfo_Not_Oyakamoku(lblKaiinnNo.Text, txtSNo.Text, objFurikae.貸方4桁コード)
                If intRtn <> 0 Then '貸方に存在する科目？
                    MessageBox.Show("貸方科目コードが存在しません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    fnCheckFurikae = -1
                    erRow = iRow
                    Exit Function
                Else
                    sheetView.Cells(iRow, 6).Value = objKamoku.Kamoku_Name
                End If
            Else
                sheetView.Cells(iRow, 6).Value = ""
            End If

            ' Only the row whose code was changed (gChangeKamokuCodeRow) loses its counterparty and
            ' tax data, and the flag is reset then.
            If gChangeKamokuCodeF = 1 And iRow = gChangeKamokuCodeRow Then '科目コード変更の場合
                ' Clearing happens only when column 10 or column 11 holds something other than
                ' "0". If both are "0", gChangeKamokuCodeF stays 1 for a later pass.
                If common.NCK(sheetView.Cells(iRow, 10).Value, "0") <> "0" Or _
                   common.NCK(sheetView.Cells(iRow, 11).Value, "0") <> "0" Then

                    sheetView.Cells(iRow, 7).Value = ""
                    sheetView.Cells(iRow, 10).Value = ""
                    sheetView.Cells(iRow, 11).Value = ""
                    sheetView.Cells(iRow, 12).Value = ""
                    sheetView.Cells(iRow, 13).Value = ""

                    gChangeKamokuCodeF = 0
                End If

            End If
            ' A blank 摘要 always wipes columns 10 to 13, so counterparty and tax data cannot
            ' outlive the description they came with.
            If objFurikae.摘要 = "" Then
                sheetView.Cells(iRow, 10).Value = ""
                sheetView.Cells(iRow, 11).Value = ""
                sheetView.Cells(iRow, 12).Value = ""
                sheetView.Cells(iRow, 13).Value = ""
            End If

            ' Re-reads the row into objFurikae so that the checks below see the names and cleared
            ' cells written above, not the values loaded at the top of the loop.
            Call SetFurikaeObj(iRow, objFurikae)
            intRtn = fnCheckFurikaeRow2(iRow, objFurikae)
            If intRtn = -1 Then
                fnCheckFurikae = -1
                erRow = iRow
                Exit Function
            End If

loop_fnCheckFurikae:
        Next iRow
        Return 0
    End Function
#End Region
#Region "振替データセットエラーチェック"
    ''' <summary>
    ''' Applies only when 金額 is non-zero. A row with a zero amount, or one that passes every check,
    ''' returns the Integer default of 0. Failures set -1. The date failures fall through to the end
    ''' rather than exiting.
    ''' </summary>
    Public Function fnCheckFurikaeRow2(ByVal iRow As Integer, ByVal objFurikae As clsFurikaeData) As Integer

        Dim idx As Integer

        Dim sDate As String = ""
        Dim sMsg1 As String = ""
        Dim sMsg2 As String = ""

        '金額が打ち込まれているとき
        If objFurikae.金額 <> 0 Then
            ' A blank date, or one containing "_", is rejected before any conversion runs, so CInt
            ' below never sees those characters.
            If objFurikae.月日 = "" Then
                Beep()
                MessageBox.Show("伝票日付が不正です。", _
                                "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                fnCheckFurikaeRow2 = -1
            Else
                If InStr(1, objFurikae.月日, "_") > 0 Then
                    Beep()
                    MessageBox.Show("伝票日付が不正です。", _
                                    "青色会計ソフトVer6.0", MessageBoxButtons.OK, _
                                        MessageBoxIcon.Warning)
                    fnCheckFurikaeRow2 = -1
                Else

                    '伝票日付が正当なものかチェック
                    '    欠月を含んだ年月が基準日に対して範囲外の場合はエラー
                    '    日付でなければエラーとする
                    sDate = commonApp.fnApp_ConvNen(objKaiinn.Kisyunbi, lblNen.Text, objFurikae.月日)
                    ' The result of fnApp_ConvNen becomes the leading part of sDate, and month and
                    ' day are appended to it. Without a "/", the value is padded to four digits
                    ' and split: for example, "315" becomes "0315", which gives "/03/15". With a
                    ' "/", a value such as "3/15" is appended as typed.
                    idx = InStr(1, objFurikae.月日, "/")
                    If idx = 0 Then
                        sDate = sDate & "/" & Strings.Left(Format(CInt(objFurikae.月日), "0000"), 2) & "/" & Strings.Right(Format(CInt(objFurikae.月日), "0000"), 2)
                    Else
                        sDate = sDate & "/" & objFurikae.月日
                    End If

                    ' IsDate catches impossible days, for example month 02 with day 30, in
                    ' addition to malformed text.
                    If IsDate(sDate) = vbFalse Then
                        Beep()
                        MessageBox.Show("伝票日付が不正です。", _
                                        "青色会計ソフトVer6.0", MessageBoxButtons.OK, _
                                            MessageBoxIcon.Warning)
                        fnCheckFurikaeRow2 = -1
                    Else
                        '借方、貸方がともに未入力
                        If objFurikae.借方4桁コード = "" And objFurikae.貸方4桁コード = "" Then
                            '            '題名、日付を除く全行に対して
                            '            '借方、貸方がブランクの行が一つでもある場合

                            MessageBox.Show("借方／貸方共に科目が設定されていません。", _
                                            "青色会計ソフトVer6.0", MessageBoxButtons.OK, _
                                            MessageBoxIcon.Warning)
                            fnCheckFurikaeRow2 = -1

                        ElseIf objFurikae.借方4桁コード = objFurikae.貸方4桁コード Then
                            Beep()
                            MessageBox.Show("借方／貸方に同一科目が設定されています。", _
                                            "青色会計ソフトVer6.0", MessageBoxButtons.OK, _
                                            MessageBoxIcon.Warning)
                            fnCheckFurikaeRow2 = -1
                        Else
                            '科目が未入力の場合は科目マスタより読み込み
                            ' ただし出力を許可してない場合はエラー
                            If objFurikae.借方4桁コード = "" Then

                                If objKaiinn.Out = 0 Then

                                    ' With Out = 0, a blank debit side is accepted and the sheet
                                    ' cell receives "98". objFurikae itself still carries the
                                    ' blank code into the counterparty and tax checks below.
                                    ' Dataset later turns a "98" counterpart code back into a
                                    ' blank.
                                    sprdFurikae.Sheets(0).Cells(iRow, 3).Value = "98"

                                Else
                                    Beep()
                                    MessageBox.Show("借方科目が設定されていません。", _
                                                    "青色会計ソフトVer6.0", MessageBoxButtons.OK, _
                                                    MessageBoxIcon.Warning)
                                    fnCheckFurikaeRow2 = -1
                                    Exit Function

                                End If
                            ElseIf objFurikae.貸方4桁コード = "" Then

                                If objKaiinn.Out = 0 Then
                                    sprdFurikae.Sheets(0).Cells(iRow, 5).Value = "98"
                                Else
                                    Beep()
                                    MessageBox.Show("貸方科目が設定されていません。", _
                                                    "青色会計ソフトVer6.0", MessageBoxButtons.OK, _
                                                    MessageBoxIcon.Warning)
                                    fnCheckFurikaeRow2 = -1
                                    Exit Function
                                End If
                            Else
                                ' These two code checks run only when both sides are filled. The
                                ' blank-side branches above return before reaching them, or skip
                                ' them.
                                If objFurikae.借方4桁コード = "5200" Then '事業主借
                                    Beep()
                                    MessageBox.Show("借方に「事業主借(科目コード52)」が設定されています。", _
                                                    "青色会計ソフトVer6.0", MessageBoxButtons.OK, _
                                                    MessageBoxIcon.Warning)
                                    fnCheckFurikaeRow2 = -1
                                    Exit Function
                                End If
                                If objFurikae.貸方4桁コード = "3200" Then '事業主貸
                                    Beep()
                                    MessageBox.Show("貸方に「事業主貸(科目コード32)」が設定されています。", _
                                                    "青色会計ソフトVer6.0", MessageBoxButtons.OK, _
                                                    MessageBoxIcon.Warning)
                                    fnCheckFurikaeRow2 = -1
                                    Exit Function
                                End If
                            End If

                            '相手先入力のチェック

                            Dim wmode As Integer
                            ' The counterparty and tax rules here match those in
                            ' fnCheckNikkeiRow2. This call is reached only when the date is valid,
                            ' at least one code is present, and the two codes differ.
                            wmode = KamokuCheck.fnchkBothAitesaki(objKaiinn.KaiinnNo, objKaiinn.KaiinnSno, _
                                                        objFurikae.借方4桁コード, objFurikae.貸方4桁コード, sMsg1)

                            If wmode = 2 Then
                                MessageBox.Show("借方、貸方の両方の科目に相手先の設定があるため、" + vbCrLf + "仕訳を入力することはできません", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                Return -1
                            ElseIf (wmode >= 1) And (objFurikae.相手先コード = 0) Then
                                MessageBox.Show("相手先が設定されていません" + vbCrLf + "摘要欄でマウスの右ボタンをクリックし、摘要を設定してください", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                Return -1
                            End If

                            If objKaiinn.Zeikubun <> 0 Then

                                Dim vret As Integer
                                vret = KamokuCheck.fnchkBothSyuusi(objKaiinn.KaiinnNo, objKaiinn.KaiinnSno, _
                                                                    objFurikae.借方4桁コード, objFurikae.貸方4桁コード, sMsg2)

                                If vret = 2 Then
                                    MessageBox.Show("消費税の課税対象となっているため" + vbCrLf + "借方と貸方の両方が収支科目となる仕訳を設定することはできません", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    Return -1
                                ElseIf (vret >= 1) And (objFurikae.税区分コード = 0) Then
                                    MessageBox.Show("消費税の区分が設定されていません" + vbCrLf + "摘要欄でマウスの右ボタンをクリックし、摘要を設定してください", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    Return -1
                                Else

                                End If

                            Else

                            End If

                        End If
                    End If
                End If
            End If
        Else

        End If

    End Function
#End Region
#Region "未使用コントロールのEnabled指定"
    ''' <summary>
    ''' Only "初期" and "確定" change anything beyond cmdEnd; any other value leaves the other controls
    ''' as they were. "初期" unlocks the header inputs and locks the grids. "確定" does the reverse.
    ''' </summary>
    Public Sub ContorolEnabled(ByVal usts As String)
        ' Any exception raised while setting a property or moving focus is ignored, and execution
        ' carries on with the next statement.
        On Error Resume Next

        Me.cmdEnd.Enabled = True
        Select Case usts


            Case "初期"
                Me.cmbNen.Enabled = True
                Me.cmbHyoujiHani.Enabled = True
                Me.txtSNo.Enabled = True
                Me.txtDenpyouTukihi.Enabled = True
                Me.cmdConf.Enabled = True

                Me.txtKajiSyouhi.Enabled = False
                Me.TabControl1.Enabled = False
                Me.sprdNikkei.Enabled = False
                Me.sprdFurikae.Enabled = False


                Me.cmdUp.Enabled = False
                Me.cmdDel.Enabled = False
                Me.cmdListDisp.Enabled = False
                Me.cmdPrintFurikae.Enabled = False
                Me.cmdDelRow.Enabled = False

                Me.TabControl1.Enabled = False
                Me.cmdKensaku.Enabled = False

                Me.txtSNo.Focus()

            Case "確定"
                Me.cmbNen.Enabled = False
                Me.cmbHyoujiHani.Enabled = False
                Me.txtSNo.Enabled = False
                Me.txtDenpyouTukihi.Enabled = False
                Me.cmdConf.Enabled = False
                Me.cmdDel.Enabled = True
                ' The home-consumption controls are enabled only when lblKajiSyouhiMeisai reads 2
                ' or more. For example, "1" disables them and "3" enables them.
                If CInt(common.NCK(lblKajiSyouhiMeisai.Text, "0")) < 2 Then
                    Me.txtKajiSyouhi.Enabled = False
                    Me.cmbKajiSyouhi.Enabled = False
                Else
                    Me.txtKajiSyouhi.Enabled = True
                    Me.cmbKajiSyouhi.Enabled = True
                End If

                Me.TabControl1.Enabled = True
                Me.sprdNikkei.Enabled = True
                Me.sprdFurikae.Enabled = True

                Me.cmdListDisp.Enabled = True

                Me.cmdKensaku.Enabled = True

                Me.cmdUp.Enabled = True
                Me.cmdDel.Enabled = True
                Me.cmdDelRow.Enabled = True
                Me.cmdPrintFurikae.Enabled = True
                Me.TabControl1.Enabled = True
                Me.sprdNikkei.Focus()
        End Select
    End Sub
#End Region

#Region "本日現金残高の計算"
    ''' <summary>
    ''' Recomputes the two column 0 totals and today's cash label each time it is called. It reads
    ''' lblNyuGenkin and lblSyutuGenkin, which fnKaji updates.
    ''' </summary>
    Public Sub fnCalcHonjituGenkin()

        Dim wNyusyuGen_nyu As Decimal
        Dim wNyusyuGen_syu As Decimal
        Dim iRow As Integer
        Dim wZen, wHon As Decimal

        ' The loop starts from the Decimal default of 0. If glInpRow is 0, the loop does not run
        ' and row 0 receives a total of 0.
        For iRow = 0 To glInpRow - 1
            wNyusyuGen_nyu = wNyusyuGen_nyu + CDec(common.NCK(sprdNikkei.Sheets(0).Cells(iRow, 0).Value, "0"))
        Next iRow
        sprdNikkei.Sheets(0).Cells(glInpRow, 0).Value = wNyusyuGen_nyu
        For iRow = (glInpRow + 1) To glOutRow - 1
            wNyusyuGen_syu = wNyusyuGen_syu + CDec(common.NCK(sprdNikkei.Sheets(0).Cells(iRow, 0).Value, "0"))
        Next iRow
        sprdNikkei.Sheets(0).Cells(glOutRow, 0).Value = wNyusyuGen_syu
        ' Balance = previous + input total + lblNyuGenkin − output total − lblSyutuGenkin. For
        ' example, 10000 + 3000 + 500 − 2000 − 1000 = 10500, shown as "10,500".
        wZen = CLng(common.NCK(lblZenGenkinZandaka.Text, "0"))
        wHon = wZen + wNyusyuGen_nyu + CLng(common.NCK(Trim(lblNyuGenkin.Text), "0")) - _
                wNyusyuGen_syu - CDec(common.NCK(lblSyutuGenkin.Text, "0"))
        lblHonGenkinZandaka.Text = Format(wHon, "#,##0")
        ' The label turns blue only when either extra cash label holds something other than "0".
        ' This flags a balance that includes amounts added by fnKaji.
        If common.NCK(lblNyuGenkin.Text, "0") = "0" And common.NCK(lblSyutuGenkin.Text, "0") = "0" Then
            lblHonGenkinZandaka.ForeColor = Color.Black
        Else
            lblHonGenkinZandaka.ForeColor = Color.Blue
        End If

    End Sub
#End Region
#Region "日計表にデータを移送"
    ''' <summary>
    ''' Searches rows Start to last, inclusive, for the first row whose column 5 equals code and
    ''' whose column 6 equals hojyo. It merges objFurikae into that row only and returns 1. If no
    ''' row matches, it returns 0 and changes nothing.
    ''' </summary>
    Public Function Dataset(ByVal code As String, _
                        ByVal hojyo As String, _
                        ByVal aite_code As String, ByVal aite_hojyo As String, ByVal aite_kamokuname As String, _
                        ByVal objFurikae As clsFurikaeData, _
                        ByVal Start As Integer, ByVal last As Integer) As Integer
        Dim iRow As Integer
        Dim aa_kingaku As Decimal
        Dim kensuu As Long

        Dim sAiteCode As String


        Dim sheetView As FarPoint.Win.Spread.SheetView
        sheetView = sprdNikkei.Sheets(0)


        For iRow = Start To last

            If code = common.NCK(sheetView.Cells(iRow, 5).Value, "0") And _
                        hojyo = common.NCK(sheetView.Cells(iRow, 6).Value, "0") Then

                ' When the counterpart is "11"/"00", the amount is added to column 0 and column 2
                ' stays editable. For any other counterpart, the amount goes to column 1, with the
                ' code and name shown in columns 2 and 3.
                If aite_code = "11" And aite_hojyo = "00" Then
                    aa_kingaku = common.NCK(sheetView.Cells(iRow, 0).Value, "0")
                    sheetView.Cells(iRow, 0).Value = aa_kingaku + objFurikae.金額
                    sheetView.Cells(iRow, 2, iRow, 2).Locked = False
                Else

                    ' The display code joins the code and the sub-code unless the sub-code is
                    ' "00". For example, "41"/"03" gives "4103", and "41"/"00" gives "41".
                    If aite_hojyo <> "00" Then
                        sAiteCode = aite_code + aite_hojyo
                    Else
                        sAiteCode = aite_code
                    End If
                    ' "98" is shown as a blank, matching the "98" that fnCheckFurikaeRow2 writes
                    ' for a missing side.
                    If sAiteCode = "98" Then
                        sAiteCode = ""
                    End If
                    sheetView.Cells(iRow, 2).Value = sAiteCode
                    sheetView.Cells(iRow, 3).Value = aite_kamokuname
                    sheetView.Cells(iRow, 2, iRow, 2).Locked = True
                    aa_kingaku = common.NCK(sheetView.Cells(iRow, 1).Value, "0")
                    sheetView.Cells(iRow, 1).Value = objFurikae.金額 + aa_kingaku
                End If
                '消費税関連データ追加

                sheetView.Cells(iRow, 4).Value = objFurikae.摘要
                sheetView.Cells(iRow, 10).Value = objFurikae.相手先コード
                sheetView.Cells(iRow, 11).Value = objFurikae.税区分コード
                sheetView.Cells(iRow, 12).Value = objFurikae.税区分

                sheetView.Cells(iRow, 13).Value = objFurikae.摘要コード
                sheetView.Cells(iRow, 15).Value = objFurikae.LeaveCellFlg
                ' Column 9 counts the merges into this row. Once it reaches 2, columns 0 to 4 are
                ' locked so the combined row cannot be edited by hand.
                kensuu = common.NCK(sheetView.Cells(iRow, 9).Value, "0")
                sheetView.Cells(iRow, 9).Value = kensuu + 1
                If kensuu + 1 >= 2 Then

                    sheetView.Cells(iRow, 0, iRow, 4).Locked = True

                End If
                Return 1

            End If

        Next iRow
        Return 0

    End Function
#End Region
    ''' <summary>
    ''' Applies one journal line to the home-consumption and cash totals when either side is
    ''' "55"/"02". The other side decides the target: "32"/"00" changes txtKajiSyouhi, and "11"/"00"
    ''' adds to lblNyuGenkin or lblSyutuGenkin. Any other pair leaves the amounts alone. It always
    ''' returns 0.
    ''' </summary>
    Public Function fnKaji(ByVal wKariKcd As String, ByVal wKariHcd As String, _
                           ByVal wKasiKcd As String, ByVal wKasiHcd As String, _
                           ByVal wkingaku As Decimal, ByVal zeikubuncd As Integer) As Integer


        Dim awkingaku As Decimal

        ' The current amount is read through CLng before it is added to. For example, "1,200" plus
        ' a wkingaku of 300 gives "1,500" on the credit branch, and "900" on the debit branch.
        awkingaku = CLng(common.NCK(txtKajiSyouhi.Text, "0"))
        '貸方科目の確認
        If wKasiKcd = "55" And wKasiHcd = "02" Then

            If wKariKcd = "32" And wKariHcd = "00" Then '貸方55-2
                txtKajiSyouhi.Text = Format(wkingaku + awkingaku, "#,##0")
            ElseIf wKariKcd = "11" And wKariHcd = "00" Then
                lblNyuGenkin.Text = Format(CLng(common.NCK(Trim(lblNyuGenkin.Text), "0")) + wkingaku, "#,##0")
            End If
            '借方科目の確認
        ElseIf wKariKcd = "55" And wKariHcd = "02" Then
            '貸方科目の確認
            If wKasiKcd = "32" And wKasiHcd = "00" Then  '借方55-2
                txtKajiSyouhi.Text = Format(awkingaku - wkingaku, "#,##0")
            ElseIf wKasiKcd = "11" And wKasiHcd = "00" Then
                lblSyutuGenkin.Text = Format(CLng(common.NCK(Trim(lblSyutuGenkin.Text), "0")) + wkingaku, "#,##0")
            End If
        End If

        ' This is set on every call, even when no amount changed. zeikubuncd must be a valid item
        ' index for cmbKajiSyouhi, or -1.
        cmbKajiSyouhi.SelectedIndex = zeikubuncd


        Return 0

    End Function
End Class
