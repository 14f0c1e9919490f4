''' <summary>
''' 摘要の設定。振替伝票（FrmJ300.sprdFurikae）か日計表（FrmJ300.sprdNikkei）のカーソル行の摘要・相手先・税区分を選び、
''' 決定でその行の列7（日計表は列4）（摘要）、10（相手先コード）、11（税区分コード）、12（税区分）、13（摘要コード）に書く。
''' </summary>
Public Class frmTekiyou

    ''' <summary>
    ''' Load reads this once to choose the sheet (sprdNikkei or sprdFurikae), and cmdOK_Click reads
    ''' it again to choose the summary column (4 or 7), so it must be set before the form is shown.
    ''' </summary>
    Public bNikkei As Boolean                           '日計表の行なら True
    Dim sheetView As FarPoint.Win.Spread.SheetView      '対象の表
    Dim iRow As Integer                                 '対象の行
    ''' <summary>
    ''' colAiteCd and colAiteName run parallel to lstAitesaki, with index 0 as the blank "none"
    ''' entry, so lstAitesaki.SelectedIndex indexes both lists directly in cmdOK_Click.
    ''' </summary>
    Dim colAiteCd As New List(Of String)                '相手先コード（lstAitesaki の並び）
    Dim colAiteName As New List(Of String)              '相手先名
    ''' <summary>
    ''' Parallel to lstZeikubun with index 0 blank; cmdOK_Click writes colZeiCd(SelectedIndex) to
    ''' column 11.
    ''' </summary>
    Dim colZeiCd As New List(Of String)                 '税区分コード（lstZeikubun の並び）

    Private Sub frmTekiyou_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim objFurikae As New clsFurikaeData
        Dim objNikkei As New clsNikkeiData
        Dim tbAitesaki As DataTable = Nothing
        Dim tbZeikubun As DataTable = Nothing

        ' The sheet and row are captured at load, and cmdOK_Click writes back to this same row.
        sheetView = If(bNikkei, FrmJ300.sprdNikkei, FrmJ300.sprdFurikae).Sheets(0)
        iRow = sheetView.ActiveRowIndex
        If bNikkei Then
            '日計表の行：行の科目と現金以外の科目を借方・貸方の科目として扱う
            FrmJ300.SetNikkeiObj(iRow, objNikkei)
            ' A daily-ledger row is mapped onto a transfer object so the partner lookup below can
            ' treat both kinds of row the same way, with the left-end account as debit and the
            ' non-cash account as credit.
            objFurikae.借方4桁コード = objNikkei.左端科目4桁コード
            objFurikae.貸方4桁コード = objNikkei.現金以外4桁コード
            objFurikae.摘要 = common.NCK(sheetView.Cells(iRow, 4).Value, "")
            objFurikae.相手先コード = objNikkei.相手先コード
            objFurikae.税区分コード = objNikkei.税区分コード
        Else
            FrmJ300.SetFurikaeObj(iRow, objFurikae)
        End If
        txtTekiyou.Text = objFurikae.摘要

        '相手先：借方・貸方の科目の相手先（先頭は「なし」）
        lstAitesaki.Items.Add("")
        colAiteCd.Add("")
        colAiteName.Add("")
        ' Partners are appended debit first, then credit. A partner registered under both accounts
        ' appears twice, and IndexOf below picks the first occurrence.
        For Each code As String In New String() {objFurikae.借方4桁コード, objFurikae.貸方4桁コード}
            If code <> "" Then
                If commonApp.fnApp_CreateAiteTable(commonApp.objKaiinn.KaiinnNo, commonApp.objKaiinn.KaiinnSno, code, tbAitesaki) = 0 Then
                    For Each dr As DataRow In tbAitesaki.Rows
                        colAiteCd.Add(common.NCK(dr("AITESAKI_CD").ToString, "0"))
                        colAiteName.Add(common.NCK(dr("AITESAKI_NAME").ToString, ""))
                        lstAitesaki.Items.Add(colAiteCd(colAiteCd.Count - 1) & " " & colAiteName(colAiteName.Count - 1))
                    Next
                End If
            End If
        Next
        '相手先コード・税区分コードの 0 は「なし」
        If objFurikae.相手先コード <> 0 Then
            ' IndexOf returns -1 when the stored code is not among the loaded partners, and
            ' Math.Max turns that into 0, the blank entry. For example, a stored 15 that is not
            ' listed gives -1, then 0.
            lstAitesaki.SelectedIndex = Math.Max(0, colAiteCd.IndexOf(CStr(objFurikae.相手先コード)))
        Else
            lstAitesaki.SelectedIndex = 0
        End If
        ' The list is usable only when at least one real partner was loaded, i.e. one of the two
        ' codes had partners.
        lstAitesaki.Enabled = (lstAitesaki.Items.Count > 1)

        '税区分：会員の税区分マスタのうち会員の区分の分（先頭は「なし」）。消費税の対象でなければ選べない
        lstZeikubun.Items.Add("")
        colZeiCd.Add("")
        If commonApp.fnApp_GetZeikubunInfo(tbZeikubun) = 0 Then
            For Each dr As DataRow In tbZeikubun.Rows
                ' The member's tax class and each row's KAIINN_ZEIKUBUN are compared as strings,
                ' so only the rows for the member's own class are offered.
                If common.NCK(dr("KAIINN_ZEIKUBUN").ToString, "0") = CStr(commonApp.objKaiinn.Zeikubun) Then
                    colZeiCd.Add(common.NCK(dr("ZEI_KUBUN_CD").ToString, "0"))
                    lstZeikubun.Items.Add(common.NCK(dr("ZEI_KUBUN").ToString, ""))
                End If
            Next
        End If
        If objFurikae.税区分コード <> 0 Then
            lstZeikubun.SelectedIndex = Math.Max(0, colZeiCd.IndexOf(CStr(objFurikae.税区分コード)))
        Else
            lstZeikubun.SelectedIndex = 0
        End If
        ' The list is still filled and preselected when disabled, so an existing tax code is
        ' written back unchanged by cmdOK_Click.
        lstZeikubun.Enabled = (commonApp.objKaiinn.Zeikubun <> 0)
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        '相手先を選んで摘要が空欄なら、相手先名を摘要にする
        If Trim(txtTekiyou.Text) = "" And lstAitesaki.SelectedIndex > 0 Then
            ' The index matches the name list because colAiteName parallels lstAitesaki.
            txtTekiyou.Text = colAiteName(lstAitesaki.SelectedIndex)
        End If

        sheetView.Cells(iRow, If(bNikkei, 4, 7)).Value = Trim(txtTekiyou.Text)
        ' Index 0 writes "", which clears the partner code.
        sheetView.Cells(iRow, 10).Value = colAiteCd(lstAitesaki.SelectedIndex)
        sheetView.Cells(iRow, 11).Value = colZeiCd(lstZeikubun.SelectedIndex)
        ' The tax name is written only for a real choice; the blank entry clears column 12.
        sheetView.Cells(iRow, 12).Value = If(lstZeikubun.SelectedIndex > 0, CStr(lstZeikubun.SelectedItem), "")
        ' A blank summary clears the summary code; any text gets commonApp.constTEKIYOU_CODE.
        If Trim(txtTekiyou.Text) = "" Then
            sheetView.Cells(iRow, 13).Value = ""
        Else
            sheetView.Cells(iRow, 13).Value = commonApp.constTEKIYOU_CODE
        End If
        '選んだ摘要・相手先・税区分は今の科目コードのもの（保存のチェックで科目コード変更として消させない）
        FrmJ300.gChangeKamokuCodeF = 0
        Me.Close()
    End Sub

End Class
