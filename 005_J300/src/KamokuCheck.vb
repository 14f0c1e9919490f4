''' <summary>
''' 仕訳の科目チェック。科目コードは４桁（"5500"）か２桁（"55"）、空欄は "" で渡す。
''' -1 を返すときは Err.Description に理由を入れる（呼び出し側が表示する）。
''' 各関数は commonApp の科目・相手先の読み込みを使うので、objKamoku は最後に読んだ科目になる。
''' </summary>
Module KamokuCheck

    '======================================================================
    '機能：借方・貸方のうち相手先のある科目の数を求める
    '戻値：2（両方） 1（片方。sMsg にその科目コード） 0（なし） -1（エラー）
    '======================================================================
    Public Function fnchkBothAitesaki(ByVal kaiinnNo As String, ByVal kaiinnSno As String,
                                      ByVal kari4 As String, ByVal kasi4 As String,
                                      ByRef sMsg As String) As Integer
        ' iCount ends as the number of sides (debit, credit) whose account has counterparties, so
        ' it is 0, 1 or 2.
        Dim iCount As Integer = 0
        Dim iRet As Integer

        sMsg = ""
        ' The debit is checked before the credit. If both have counterparties, sMsg ends up
        ' holding the credit code. An error on the debit returns -1 before the credit is read.
        ' Example: kari4 "5500" with counterparties and kasi4 "" gives 1 and sMsg "5500".
        For Each code As String In New String() {kari4, kasi4}
            iRet = fnchkAiteAriKamoku(kaiinnNo, kaiinnSno, code)
            If iRet = -1 Then Return -1
            If iRet <> 0 Then
                iCount = iCount + 1
                sMsg = code
            End If
        Next
        Return iCount
    End Function

    '======================================================================
    '機能：借方・貸方のうち収支科目（消費税の課税対象の科目）の数を求める
    '戻値：2（両方） 1（片方） 0（なし） -1（エラー）
    '      tKamoku には収支科目のコード、なければ借方のコードを返す
    '======================================================================
    Public Function fnchkBothSyuusi(ByVal kaiinnNo As String, ByVal kaiinnSno As String,
                                    ByVal kari4 As String, ByVal kasi4 As String,
                                    ByRef tKamoku As String) As Integer
        Dim iCount As Integer = 0
        Dim iRet As Integer

        ' tKamoku defaults to the debit code, so the caller gets a code even when the result is 0.
        tKamoku = kari4
        For Each code As String In New String() {kari4, kasi4}
            iRet = fnchkSyuusiKamoku(kaiinnNo, kaiinnSno, code)
            If iRet = -1 Then Return -1
            ' Any nonzero tax class counts, so a debit of 1 and a credit of 2 still give 2. When
            ' both count, tKamoku holds the credit code.
            If iRet <> 0 Then
                iCount = iCount + 1
                tKamoku = code
            End If
        Next
        Return iCount
    End Function

    '======================================================================
    '機能：収支科目かどうか（科目マスタの税区分 KAMOKU_ZEIKUBUN）
    '戻値：0（収支科目でない・科目なし） 1（売上・収入） 2（仕入・経費） -1（エラー）
    '======================================================================
    Public Function fnchkSyuusiKamoku(ByVal kaiinnNo As String, ByVal kaiinnSno As String,
                                      ByVal code As String) As Integer
        Dim iRet As Integer

        ' A blank code returns 0 without reading the master, so a blank side never counts and
        ' never fails.
        If Trim(code) = "" Then Return 0
        iRet = commonApp.fnApp_GetKamokuInfo(kaiinnNo, kaiinnSno, code)
        If iRet = -1 Then
            Err.Description = "科目マスタを読み込めません。"
            Return -1
        ElseIf iRet = 1 Then
            Return 0
        End If
        ' This returns the ZeiKubun loaded into the shared objKamoku by the lookup just above. The
        ' value is passed on unchanged.
        Return commonApp.objKamoku.ZeiKubun
    End Function

    '======================================================================
    '機能：相手先のある科目かどうか（相手先マスタに相手先があるか）
    '戻値：1（相手先あり） 0（なし） -1（エラー）
    '======================================================================
    Public Function fnchkAiteAriKamoku(ByVal kaiinnNo As String, ByVal kaiinnSno As String,
                                       ByVal code As String) As Integer
        Dim tbAitesaki As DataTable = Nothing
        Dim iRet As Integer

        If Trim(code) = "" Then Return 0
        ' Short codes are padded to the four-digit form, so "55" becomes "5500" before the
        ' counterparty lookup.
        If Len(Trim(code)) <= 2 Then code = Trim(code) & "00"
        ' The lookup fills tbAitesaki, but only its return code is used here.
        iRet = commonApp.fnApp_CreateAiteTable(kaiinnNo, kaiinnSno, code, tbAitesaki)
        If iRet = -1 Then
            Err.Description = "相手先マスタを読み込めません。"
            Return -1
        ElseIf iRet = 1 Then
            Return 0
        End If
        Return 1
    End Function
End Module
