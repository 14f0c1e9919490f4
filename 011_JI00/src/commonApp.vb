' Loads MST_KAIINN and MST_KAMOKU rows into the module-wide objKaiinn and objKamoku objects, sums
' DENPYO_KINGAKU from DAT_SIWAKE on the KARI and KASI side of an account over date windows, fills
' DataTables from MST_KAMOKU, MST_AITESAKI and MST_ZEIKUBUN, maps dates to accounting months and
' years, and checks TextBox input. objKaiinn has to be loaded first by fnApp_GetKaiinnInfo,
' because its KaiinnNo, KaiinnSno, Div, Out and Kisyunbi feed every query and every date
' calculation. Each balance or sum function then calls fnApp_GetKamokuInfo, which overwrites
' objKamoku, and reads ZanKubun, Yobi1 or Kisyuzan from it straight away. As a result, objKamoku
' describes whichever account was looked up last. Every database function creates its own
' connection to the database file in the startup folder through the OLE DB Jet provider, binds its
' values through fnCreateCommand, and turns exceptions caught in its Try blocks into a -1 return.
Imports System.Collections.Generic
Imports System.Data.OleDb
Imports System.Math


Module commonApp


    '----------------------------------------------------------------------
    '機能：相手先リストから相手先コード・相手先名称・残高を求める
    '
    '引数：Mkamokucd   ：科目コード（LEN=4)
    '      AitesakiCD :相手先コード
    '      udate      ：処理日付     (LEN=8)
    '      kisyubi    :基準日        (LEN=8)
    '      ulkarikei  ：前残（借方）
    '      ulkasikei  ：前残（貸方）
    '      ulzangaku  ：残額
    '      NendoKubun :年度区分（残高試算／損益計算書）=1 
    '                                （２月決算で)12月残高試算の場合
    '                                　会計期間　1月1日から12月31日であるが、１００万円以上の残高が
    '                                　表示されないため）
    '----------------------------------------------------------------------
    Public objKaiinn As clsKaiinn                       'インスタンス
    ''' <summary>
    ''' objKaiinn and objKamoku are shared by every caller of this module and are never created
    ''' here: fnApp_GetKaiinnInfo and fnApp_GetKamokuInfo only assign their properties, so both must
    ''' already hold instances, or the assignment throws inside their Try and they return -1.
    ''' objKamoku is overwritten by every account lookup, including the ones made inside the sum
    ''' functions, so read its fields only right after the lookup meant to set them.
    ''' </summary>
    Public objKamoku As clsKamoku                       'インスタンス

    ''' <summary>
    ''' OLE DB parameters are positional: the "?" name is ignored and each value binds to the next
    ''' placeholder in strSQL. Every caller therefore appends a placeholder and its value at the
    ''' same point; adding an optional clause to the text without its value, or the reverse, would
    ''' shift every later binding. An empty list gives a command with no parameters, which
    ''' fnApp_GetKaiinnInfo relies on.
    ''' </summary>
    Private Function fnCreateCommand(ByVal strSQL As String, ByVal cnDB As OleDbConnection, ByVal prms As List(Of Object)) As OleDbCommand
        Dim cmdDB As New OleDbCommand(strSQL, cnDB)
        For Each prm As Object In prms
            cmdDB.Parameters.AddWithValue("?", prm)
        Next
        Return cmdDB
    End Function
    '======================================================================
    '機能：補助科目が使用されているか否かの確認を行う
    '
    '引数：  科目コード
    '　　　　補助科目マスタ
    '
    '戻値：　0    （補助科目が存在する）
    '　　　　1    （補助科目が存在しない）
    '　　　　-1   （エラー）
    '======================================================================
    Public Function fnApp_Hojyoselect(ByVal mkamokucd As String, ByRef tbHojyoKamoku As DataTable) As Integer
        ' Returns MST_KAMOKU rows whose two-digit KAMOKU_CD matches the first two characters of
        ' mkamokucd and whose KAMOKU_HOJYO and KAMOKU_YOBI5 are both 0, through tbHojyoKamoku. The
        ' return value says whether the table has rows: 0 when at least one matched, 1 when none
        ' did, and -1 after an exception, which is also shown in a message box.
        Dim cnDB As New OleDbConnection
        Dim cmdDB As OleDbCommand
        Dim daDB As New OleDbDataAdapter
        Dim ds As New DataSet("補助科目")
        Dim strSQL As String

        cnDB.ConnectionString =
                    "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" &
                    Application.StartupPath & "\aoiro6_h.mdb"

        ' Replacing the caller's table before anything else means tbHojyoKamoku is never Nothing
        ' on return, even when Open fails before Fill runs.
        tbHojyoKamoku = New DataTable

        '----- Ｃｏｍｍａｎｄ作成 -----

        strSQL = ""
        strSQL = strSQL & "Select "
        strSQL = strSQL & "MKAMOKU_CD,"
        strSQL = strSQL & "KAMOKU_CD,"
        strSQL = strSQL & "KAMOKU_NAME,"
        strSQL = strSQL & "KAMOKU_HOJYO,"
        strSQL = strSQL & "KAMOKU_YOBI4"
        strSQL = strSQL & " From MST_KAMOKU"
        Dim prms As New List(Of Object)
        strSQL = strSQL & " Where KAIINN_NO = ?"
        prms.Add(objKaiinn.KaiinnNo)
        strSQL = strSQL & " And KAIINN_SNO = ?"
        prms.Add(objKaiinn.KaiinnSno)
        strSQL = strSQL & " And KAMOKU_YOBI5 = 0"
        strSQL = strSQL & " And KAMOKU_CD = ?"
        ' Only the leading two characters are compared: "1203" and "1200" both search KAMOKU_CD
        ' "12". Every row under that two-digit code that passes the two zero filters is returned,
        ' ordered by MKAMOKU_CD.
        prms.Add(Microsoft.VisualBasic.Left(mkamokucd, 2))
        strSQL = strSQL & " And KAMOKU_HOJYO = 0"

        strSQL = strSQL & " Order By MKAMOKU_CD"


        Try
            cnDB.Open()
            cmdDB = fnCreateCommand(strSQL, cnDB, prms)

            daDB.SelectCommand = cmdDB

            ds.Clear()
            ' Fill names the new table after its second argument, and ds.Tables must be read with
            ' that same string; if the two differ, the lookup finds no table.
            daDB.Fill(ds, "補助科目")

            tbHojyoKamoku = ds.Tables("補助科目")


            ' Each early return closes the connection itself, since no Finally block closes it on
            ' these paths.
            If tbHojyoKamoku.Rows.Count = 0 Then
                If cnDB.State = ConnectionState.Open Then
                    cnDB.Close()
                End If
                Return 1

            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
            Return -1
        End Try

        If cnDB.State = ConnectionState.Open Then
            cnDB.Close()
        End If
        Return 0
    End Function


    '======================================================================
    '機能：相手先元帳を作成するために必要な保持データを作成し、登録する
    '
    '引数：  MKamokuCD 勘定科目コード 
    '        AitesakiCD　相手先コード（指名）
    '        udate     当月末日付け
    '        kisyubi   
    '        ulkarikei 当月までの当科目の借方計（Byref 変数)
    '        ulkasikei 当月までの当科目の貸方計（Byref 変数）
    '        ulzangaku 当月までの当科目の残高　（Byref 変数）
    '
    '       NendoKubun :年度区分（残高試算／損益計算書）=1 
    '                                （２月決算で、12月残高試算の場合　
    '                                           会計期間　1月1日から12月31日であるが、１００万円以上の残高が
    '                                           表示されないため）の読み替えを行う場合
    '戻値：　0    （正常）
    '　　　　-1   （エラー）
    ' 注）（KAIINN_DIV:2)
    '          1)前残高（起首残高）が、売掛金、買掛金に影響を及ぼす
    '          2)損益計算書は不要
    '            相手先元帳は必要、なお、電卓では起首残高として売掛金の場合は出力
    '            しない
    '          3)損益計算書については、賃借対照表であることを基本的な考えとす
    '          　る
    '======================================================================
    Public Function fnApp_AiteZenZan(ByVal MKamokuCD As String, ByVal AitesakiCD As String,
                                     ByVal udate As String, ByVal kisyubi As String,
                                     ByRef ulkarikei As Decimal, ByRef ulkasikei As Decimal,
                                     ByRef ulzangaku As Decimal, ByVal NendoKubun As Integer) As Integer
        ' Computes the balance of one AITESAKI_CD under one account before udate, in three steps
        ' on the same connection. First it reads the starting amount KAMOKU_KISYUZAN from
        ' MST_AITESAKI. Then it sums the DAT_SIWAKE amounts for that AITESAKI_CD whose
        ' KARI_MKAMOKU_CD is MKamokuCD, and finally those whose KASI_MKAMOKU_CD is MKamokuCD. The
        ' two sums go back in ulkarikei and ulkasikei and the combined balance in ulzangaku. These
        ' ByRef values are written only after all three steps succeed, so on a -1 return they keep
        ' whatever the caller passed in.
        Dim cnDB As New OleDbConnection
        Dim cmdDB As OleDbCommand

        Dim drDB As OleDbDataReader
        Dim strSQL As String
        Dim AiteKarikeiZen As Decimal = 0
        Dim AiteKasikeiZen As Decimal = 0
        Dim AiteZan As Decimal = 0
        Dim uRet As Integer
        cnDB.ConnectionString =
            "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" &
            Application.StartupPath & "\aoiro6_h.mdb"


        ' This call has to come first. It refreshes objKamoku, whose Yobi1 decides whether the
        ' starting amount and the kisyubi lower bound apply, and whose ZanKubun decides the sign
        ' of the final balance. A return of 1 (no MST_KAMOKU row) is treated the same as an error.
        uRet = fnApp_GetKamokuInfo(objKaiinn.KaiinnNo, objKaiinn.KaiinnSno, MKamokuCD)
        If uRet <> 0 Then
            Return -1
        End If


        '----- Ｃｏｍｍａｎｄ作成 -----

        strSQL = ""
        strSQL = strSQL & "Select "
        strSQL = strSQL & "KAIINN_NO,"
        strSQL = strSQL & "KAIINN_SNO,"
        strSQL = strSQL & "KAMOKU_CD,"
        strSQL = strSQL & "AITESAKI_CD,"
        strSQL = strSQL & "AITESAKI_NAME,"
        strSQL = strSQL & "KUBUN,"
        strSQL = strSQL & "KAMOKU_KISYUZAN"
        strSQL = strSQL & " From MST_AITESAKI "

        Dim prms As New List(Of Object)
        strSQL = strSQL & " Where KAIINN_NO = ?"
        prms.Add(objKaiinn.KaiinnNo)
        strSQL = strSQL & " And KAIINN_SNO = ?"
        prms.Add(objKaiinn.KaiinnSno)
        strSQL = strSQL & " And AITESAKI_CD = ?"
        prms.Add(AitesakiCD)
        ' When objKaiinn.Div is 1 and the code starts with "56" or "35", the MST_AITESAKI lookup
        ' moves to codes beginning "55". A code ending in "00" matches any KAMOKU_CD from 5500 to
        ' 5599; otherwise the last two digits are kept, so "5603" reads KAMOKU_CD "5503". Only
        ' this step is redirected: the DAT_SIWAKE sums below still filter on MKamokuCD unchanged.
        ' fnApp_CreateAiteTable applies the same rule, so a change here needs the same change
        ' there.
        If objKaiinn.Div = 1 And (Microsoft.VisualBasic.Left(MKamokuCD, 2) = "56" Or Microsoft.VisualBasic.Left(MKamokuCD, 2) = "35") Then
            If Microsoft.VisualBasic.Right(MKamokuCD, 2) = "00" Then
                strSQL = strSQL & " And (KAMOKU_CD >= 5500 and KAMOKU_CD <= 5599)"
            Else
                strSQL = strSQL & " And KAMOKU_CD = ?"
                prms.Add("55" & Microsoft.VisualBasic.Right(MKamokuCD, 2))
            End If
        Else
            strSQL = strSQL & " And KAMOKU_CD = ?"
            prms.Add(MKamokuCD)
        End If

        '----- １．起首残高（Kisyuzan)の取得 -----
        Try
            cnDB.Open()
            cmdDB = fnCreateCommand(strSQL, cnDB, prms)
            drDB = cmdDB.ExecuteReader
            ' Only the first row the reader returns is used, so in the 5500–5599 range case, where
            ' several rows can match, the starting amount comes from just one of them. When no row
            ' matches, or objKamoku.Yobi1 is 2, the starting amount is 0.
            If Not drDB.Read Or objKamoku.Yobi1 = 2 Then
                AiteZan = 0                             '売掛金、買掛金起首残なし
            Else

                AiteZan = common.NCK(drDB("KAMOKU_KISYUZAN").ToString, "0")

            End If
            ' The connection is closed at the end of each step because the next step calls Open on
            ' the same cnDB, and opening a connection that is already open throws.
            cnDB.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0",
                              MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
            Return -1
        End Try

        '----- ２．Kari計の取得 -----

        strSQL = ""
        ' A SUM without GROUP BY always returns exactly one row, so Read succeeds even when no
        ' entry matches. In that case the sum is NULL, its ToString is an empty string, and that
        ' string is passed to common.NCK with "0" as the second argument.
        strSQL = strSQL & "Select SUM(DENPYO_KINGAKU) as KINGAKU From DAT_SIWAKE"
        prms = New List(Of Object)
        strSQL = strSQL & " Where DENPYO_DATE < ?"
        prms.Add(udate)
        ' With NendoKubun 1 and Yobi1 2, entries are limited to kisyubi <= DENPYO_DATE < udate
        ' instead of everything before udate. The dates are passed as strings in the yyyymmdd form
        ' the header gives. Example: kisyubi "20240101" and udate "20241201" sum the entries dated
        ' 20240101 through 20241130. The placeholder and its value are added right after the udate
        ' pair, which keeps the positional binding aligned.
        If NendoKubun = 1 And objKamoku.Yobi1 = 2 Then
            strSQL = strSQL & " And DENPYO_DATE >= ?"
            prms.Add(kisyubi)

        End If
        strSQL = strSQL & " And KAIINN_NO = ?"
        prms.Add(objKaiinn.KaiinnNo)
        strSQL = strSQL & " And KAIINN_SNO = ?"
        prms.Add(objKaiinn.KaiinnSno)
        strSQL = strSQL & " And KARI_MKAMOKU_CD = ?"
        prms.Add(MKamokuCD)
        strSQL = strSQL & " And AITESAKI_CD = ?"
        prms.Add(AitesakiCD)

        Try
            cnDB.Open()
            cmdDB = fnCreateCommand(strSQL, cnDB, prms)
            drDB = cmdDB.ExecuteReader
            If Not drDB.Read Then
                AiteKarikeiZen = 0
            Else

                AiteKarikeiZen = common.NCK(drDB("KINGAKU").ToString, "0")
            End If
            cnDB.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0",
                              MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
            Return -1
        End Try
        '----- ３．Kasi計の取得 -----

        strSQL = ""
        strSQL = strSQL & "Select SUM(DENPYO_KINGAKU) as KINGAKU From DAT_SIWAKE"
        prms = New List(Of Object)
        strSQL = strSQL & " Where DENPYO_DATE < ?"
        prms.Add(udate)
        ' The KASI query repeats the KARI query with only the account column changed. Any change
        ' to the date window or the other filters has to be made in both, or the two sums will
        ' cover different entries.
        If NendoKubun = 1 And objKamoku.Yobi1 = 2 Then
            strSQL = strSQL & " And DENPYO_DATE >= ?"
            prms.Add(kisyubi)

        End If
        strSQL = strSQL & " And KAIINN_NO = ?"
        prms.Add(objKaiinn.KaiinnNo)
        strSQL = strSQL & " And KAIINN_SNO = ?"
        prms.Add(objKaiinn.KaiinnSno)
        strSQL = strSQL & " And KASI_MKAMOKU_CD = ?"
        prms.Add(MKamokuCD)
        strSQL = strSQL & " And AITESAKI_CD = ?"
        prms.Add(AitesakiCD)
        Try
            cnDB.Open()
            cmdDB = fnCreateCommand(strSQL, cnDB, prms)
            drDB = cmdDB.ExecuteReader
            If Not drDB.Read Then
                AiteKasikeiZen = 0
            Else
                AiteKasikeiZen = common.NCK(drDB("KINGAKU").ToString, "0")
            End If
            cnDB.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0",
                              MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
            Return -1
        End Try

        ' ZanKubun, taken from objKamoku, sets the sign convention. Example: a starting amount of
        ' 1000 with a KARI sum of 300 and a KASI sum of 100 gives 1200 when ZanKubun is 0, and 800
        ' for any other value.
        If objKamoku.ZanKubun = 0 Then
            ulzangaku = AiteZan + AiteKarikeiZen - AiteKasikeiZen       '前残高合計
        Else
            ulzangaku = AiteZan - AiteKarikeiZen + AiteKasikeiZen       '前残高合計

        End If
        ulkarikei = AiteKarikeiZen
        ulkasikei = AiteKasikeiZen

        Return 0
    End Function

    '======================================================================
    '機能：相手先コードリストテーブルを作成する
    '
    '引数：  科目コード
    '       相手先リスト
    '戻値：　0    （相手先が存在する）
    '　　　　1    （相手先が存在しない）
    '　　　　-1   （エラー）
    '======================================================================
    Public Function fnApp_CreateAiteTable(ByVal kaiinnNo As String, ByVal kaiinnSno As String,
                                           ByVal MKamokuCD As String, ByRef tbAitesali As DataTable) As Integer
        ' Fills tbAitesali with the MST_AITESAKI rows for the given kaiinnNo, kaiinnSno and
        ' account, ordered by AITESAKI_CD. The member numbers come from the parameters, but the
        ' "56"/"35" redirection reads objKaiinn.Div. objKamoku is not touched. Returns 0 when
        ' there are rows, 1 when there are none, and -1 on exceptions, and no message box is
        ' shown.
        Dim cnDB As New OleDbConnection
        Dim cmdDB As OleDbCommand
        Dim daDB As New OleDbDataAdapter
        Dim ds As New DataSet("相手先")
        Dim strSQL As String
        ' Set before the query so the caller never receives Nothing, even when Open throws.
        tbAitesali = New DataTable
        cnDB.ConnectionString =
                    "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" &
                    Application.StartupPath & "\aoiro6_h.mdb"
        strSQL = "Select "
        strSQL = strSQL & "KAIINN_NO,"
        strSQL = strSQL & "KAIINN_SNO,"
        strSQL = strSQL & "KAMOKU_CD,"
        strSQL = strSQL & "AITESAKI_CD,"
        strSQL = strSQL & "AITESAKI_NAME,"
        strSQL = strSQL & "KAMOKU_KISYUZAN,"
        strSQL = strSQL & "BIKOU"
        strSQL = strSQL & " From MST_AITESAKI "

        Dim prms As New List(Of Object)
        strSQL = strSQL & " Where KAIINN_NO = ?"
        prms.Add(kaiinnNo)
        strSQL = strSQL & " And KAIINN_SNO = ?"
        prms.Add(kaiinnSno)


        ' This is the rule from fnApp_AiteZenZan. With Div 1, "3500" lists every row whose
        ' KAMOKU_CD is between 5500 and 5599, and "3512" lists the rows with "5512". Any other
        ' code, or any Div other than 1, matches MKamokuCD exactly.
        If objKaiinn.Div = 1 And (Microsoft.VisualBasic.Left(MKamokuCD, 2) = "56" Or Microsoft.VisualBasic.Left(MKamokuCD, 2) = "35") Then
            If Microsoft.VisualBasic.Right(MKamokuCD, 2) = "00" Then
                strSQL = strSQL & " And (KAMOKU_CD >= 5500 and KAMOKU_CD <= 5599)"
            Else
                strSQL = strSQL & " And KAMOKU_CD = ?"
                prms.Add("55" & Microsoft.VisualBasic.Right(MKamokuCD, 2))
            End If
        Else
            strSQL = strSQL & " And KAMOKU_CD = ?"
            prms.Add(MKamokuCD)
        End If
        strSQL = strSQL & " Order by AITESAKI_CD"

        Try
            cnDB.Open()
            cmdDB = fnCreateCommand(strSQL, cnDB, prms)
            daDB.SelectCommand = cmdDB

            ds.Clear()
            daDB.Fill(ds, "相手先")

            tbAitesali = ds.Tables("相手先")

            If tbAitesali.Rows.Count = 0 Then
                cnDB.Close()
                Return 1
            End If


        Catch ex As Exception

            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
            Return -1
        End Try
        cnDB.Close()
        Return 0
    End Function
    '======================================================================
    '機能：テキストボックスの入力チェック(数値入力）
    '
    '引数：  テキストボックス
    '       入力チェック書式取得
    '戻値：　 0     （チェック結果が０）
    '　　　-1 　（エラー）
    '======================================================================
    Public Function fnAppChkTextBox(ByVal txtControl As TextBox, ByVal e As KeyPressEventArgs, ByVal textLength As Integer, ByVal mode As Integer) As Integer


        ' Filters a KeyPress event. To stop a key it sets e.Handled to True and returns -1; to let
        ' normal processing insert the key it returns 0. Backspace (Chr 8) and Enter (Chr 13) are
        ' let through before the character and length checks, so a full box can still be edited
        ' and confirmed.
        If e.KeyChar = Chr(8) Or e.KeyChar = Chr(13) Then
            Return 0
        End If

        ' mode 0 accepts only the digits 0–9. Any other mode also accepts "/", so text such as
        ' "12/31" can be typed.
        If mode = 0 Then
            If e.KeyChar >= "0" And e.KeyChar <= "9" Then
            Else
                e.Handled = True
                Return -1
            End If
        Else
            If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = "/" Then
            Else
                e.Handled = True
                Return -1
            End If
        End If
        ' Selected text is deleted before the length test, so typing over a selection in a full
        ' box is accepted. Example: with textLength 4 and Text "1234" with "34" selected, the
        ' selection is removed, Text becomes "12", 2 < 4, and the typed digit goes in. This runs
        ' only for keys that passed the character check, and the deletion stays even if the length
        ' test then rejects the key.
        If txtControl.SelectedText <> "" Then
            txtControl.SelectedText = ""
        End If

        ' The test counts the characters already in the box, so with textLength 4 a fifth key is
        ' refused once Text holds 4 characters.
        If Len(txtControl.Text) >= textLength Then
            e.Handled = True
            Return -1

        End If
        Return 0

    End Function
    '======================================================================
    '機能：当月の１ヶ月前の貸借合計とその借り差額の計算（枝番対応）
    '
    '引数：  勘定科目コード
    '        処理日付
    '       
    '  Byref ulkarikei
    '  Byref ulkasikei
    '  Byref ulzangaku
    ' 戻り値　0:   正　常   -1:   エラー
    '======================================================================
    Public Function fnApp_ZenZan(SNo As String,
                                 ByVal kamokucd As String, ByVal udate As String,
                                 ByRef ulkarikei As Decimal, ByRef ulkasikei As Decimal, ByRef ulzangaku As Decimal,
                                 imode As Integer) As Integer
        ' Returns one account's balance before udate for member objKaiinn.KaiinnNo, using SNo in
        ' place of objKaiinn.KaiinnSno. The balance is objKamoku.Kisyuzan combined with the KARI
        ' and KASI sums of every DAT_SIWAKE entry dated before udate, with no lower date bound.
        ' ulkarikei, ulkasikei and ulzangaku are written only when both queries succeed.
        Dim cnDB As New OleDbConnection
        Dim cmdDB As OleDbCommand
        Dim drDB As OleDbDataReader
        Dim strSQL As String
        Dim Kisyuzan As Decimal = 0
        Dim Karikei As Decimal = 0
        Dim Kasikei As Decimal = 0
        Dim uRet As Integer
        Dim mkamokucd As String

        ' Checked before anything else because objKaiinn.KaiinnNo feeds the lookup and both
        ' queries. The return is -1 with no message.
        If objKaiinn Is Nothing Then
            Return -1
        End If

        ' Codes of two characters or fewer get "00" appended to make a four-digit code: "12"
        ' becomes "1200", while "1203" is kept. fnApp_GetKamokuInfo applies the same rule, so the
        ' lookup and the queries use the same code.
        If Len(Trim(kamokucd)) > 2 Then
            mkamokucd = Trim(kamokucd)
        Else
            mkamokucd = Trim(kamokucd) & "00"
        End If
        ' Loads objKamoku for this member, SNo and code. Kisyuzan and ZanKubun below come from it,
        ' so a missing account (1) and an error (-1) both end the function with -1.
        uRet = fnApp_GetKamokuInfo(objKaiinn.KaiinnNo, SNo, mkamokucd)
        If uRet <> 0 Then
            Return -1
        End If

        '１．該当科目の起首残を求める
        Kisyuzan = objKamoku.Kisyuzan

        cnDB.ConnectionString =
            "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"

        '２．該当科目が借方科目の場合の当月までの貸借方の合計額を求める
        '全科目対応
        strSQL = ""
        strSQL = strSQL & "Select SUM(DENPYO_KINGAKU) as KINGAKU From DAT_SIWAKE"
        Dim prms As New List(Of Object)
        strSQL = strSQL & " Where DENPYO_DATE < ?"
        prms.Add(udate)
        strSQL = strSQL & " And KAIINN_NO = ?"
        prms.Add(objKaiinn.KaiinnNo)
        strSQL = strSQL & " And KAIINN_SNO = ?"
        prms.Add(SNo)
        '勘定科目に応じて、貸借の検索キーを変える
        If imode = 1 Then
            ' imode 1 sums by the two-digit KARI_KAMOKU_CD, taken from the first two characters of
            ' kamokucd as passed rather than from the trimmed copy. Example: "1203" sums every
            ' entry under "12". Any other imode counts only the exact four-digit KARI_MKAMOKU_CD,
            ' so "1203" sums only "1203". The KASI query uses the same switch, so both sides cover
            ' the same codes.
            strSQL = strSQL & " And KARI_KAMOKU_CD = ?"
            prms.Add(Microsoft.VisualBasic.Left(kamokucd, 2))
        Else
            strSQL = strSQL & " And KARI_MKAMOKU_CD = ?"
            prms.Add(mkamokucd)
        End If

        Try
            cnDB.Open()
            cmdDB = fnCreateCommand(strSQL, cnDB, prms)
            drDB = cmdDB.ExecuteReader
            If Not drDB.Read Then
                Karikei = 0
            Else
                Karikei = common.NCK(drDB("KINGAKU").ToString, "0")
            End If

            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0",
                           MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
            Return -1
        End Try

        '３．当月までの該当科目が貸方科目の貸借方の合計額を求める
        '全科目対応
        strSQL = ""
        strSQL = strSQL & "Select SUM(DENPYO_KINGAKU) as KINGAKU From DAT_SIWAKE"
        prms = New List(Of Object)
        strSQL = strSQL & " Where DENPYO_DATE < ?"      '処理期間内
        prms.Add(udate)
        strSQL = strSQL & " And KAIINN_NO = ?"
        prms.Add(objKaiinn.KaiinnNo)
        strSQL = strSQL & " And KAIINN_SNO = ?"
        prms.Add(SNo)
        '勘定科目に応じて、貸借の検索キーを変える
        If imode = 1 Then
            strSQL = strSQL & " And KASI_KAMOKU_CD = ?"
            prms.Add(Microsoft.VisualBasic.Left(kamokucd, 2))
        Else
            strSQL = strSQL & " And KASI_MKAMOKU_CD = ?"
            prms.Add(mkamokucd)
        End If
        Try
            cnDB.Open()
            cmdDB = fnCreateCommand(strSQL, cnDB, prms)
            drDB = cmdDB.ExecuteReader
            If Not drDB.Read Then
                Kasikei = 0
            Else
                Kasikei = common.NCK(drDB("KINGAKU").ToString, "0")
            End If

            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0",
                           MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
            Return -1
        End Try

        '前日までの残高
        If objKamoku.ZanKubun = 0 Then
            ulzangaku = Kisyuzan + Karikei - Kasikei      '前残高合計
        Else
            ulzangaku = Kisyuzan - Karikei + Kasikei     '前残高合計

        End If
        ulkarikei = Karikei
        ulkasikei = Kasikei
        Return 0
    End Function
    '======================================================================
    '機能：年度区分を考慮した当月の１ヶ月前の貸借合計とその差額の計算
    '
    '  kisyubi     基準日
    '  NendoKubun  年度区分
    '戻り値　0:   正　常   -1:   エラー
    '======================================================================
    Public Function fnApp_ZenZan2(SNo As String,
                                 ByVal kamokucd As String, ByVal udate As String, kisyubi As String,
                                 ByRef ulkarikei As Decimal, ByRef ulkasikei As Decimal, ByRef ulzangaku As Decimal,
                                 imode As Integer, NendoKubun As Integer) As Integer
        ' Does the same calculation as fnApp_ZenZan, plus a NendoKubun option. When NendoKubun is
        ' 1 and objKamoku.Yobi1 is 2, the starting amount is dropped and both sums are limited to
        ' entries on or after kisyubi, so the result covers only kisyubi up to the day before
        ' udate. Every other combination gives exactly what fnApp_ZenZan gives.
        Dim cnDB As New OleDbConnection
        Dim cmdDB As OleDbCommand
        Dim drDB As OleDbDataReader
        Dim strSQL As String
        Dim uRet As Integer
        Dim mkamokucd As String
        Dim Kisyuzan As Decimal = 0
        Dim Karikei As Decimal = 0
        Dim Kasikei As Decimal = 0


        If objKaiinn Is Nothing Then
            Return -1
        End If

        If Len(Trim(kamokucd)) > 2 Then
            mkamokucd = Trim(kamokucd)
        Else
            mkamokucd = Trim(kamokucd) & "00"
        End If
        uRet = fnApp_GetKamokuInfo(objKaiinn.KaiinnNo, SNo, mkamokucd)
        If uRet <> 0 Then
            Return -1
        End If

        '１．該当科目の起首残を求める　（起首残高区分その科目の起首残高)を求める
        '売掛金、買掛金対応

        If NendoKubun = 1 And objKamoku.Yobi1 = 2 Then
            ' Example: with udate "20241201", kisyubi "20240101", NendoKubun 1 and Yobi1 2, the
            ' balance uses the sums of 20240101 through 20241130 and a starting amount of 0. With
            ' NendoKubun 0, the same account uses Kisyuzan plus every entry before 20241201.
            Kisyuzan = 0           '任意科目の場合

        Else
            Kisyuzan = objKamoku.Kisyuzan
        End If

        '２．該当科目が借方科目の場合の当月までの貸借方の合計額を求める

        '全科目対応
        strSQL = ""
        strSQL = strSQL & "Select SUM(DENPYO_KINGAKU) as KINGAKU From DAT_SIWAKE"
        Dim prms As New List(Of Object)
        strSQL = strSQL & " Where DENPYO_DATE < ?"      '処理期間内
        prms.Add(udate)
        If NendoKubun = 1 And objKamoku.Yobi1 = 2 Then
            strSQL = strSQL & " And DENPYO_DATE >= ?"
            prms.Add(kisyubi)

        End If

        strSQL = strSQL & " And KAIINN_NO = ?"
        prms.Add(objKaiinn.KaiinnNo)
        strSQL = strSQL & " And KAIINN_SNO = ?"
        prms.Add(SNo)
        '勘定科目に応じて、貸借の検索キーを変える
        If imode = 1 Then
            strSQL = strSQL & " And KARI_KAMOKU_CD = ?"
            prms.Add(Microsoft.VisualBasic.Left(kamokucd, 2))
        Else
            strSQL = strSQL & " And KARI_MKAMOKU_CD = ?"
            prms.Add(mkamokucd)
        End If


        Try
            ' The connection string is set only inside this first Try; the second Try reuses cnDB
            ' and relies on it having been set here.
            cnDB.ConnectionString =
            "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"
            cnDB.Open()
            cmdDB = fnCreateCommand(strSQL, cnDB, prms)
            drDB = cmdDB.ExecuteReader
            If Not drDB.Read Then
                Karikei = 0
            Else
                Karikei = common.NCK(drDB("KINGAKU").ToString, "0")
            End If

            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0",
                           MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
            Return -1
        End Try

        '３．当月までの該当科目が貸方科目の貸借方の合計額を求める

        '全科目対応
        strSQL = ""
        strSQL = strSQL & "Select SUM(DENPYO_KINGAKU) as KINGAKU From DAT_SIWAKE"
        prms = New List(Of Object)
        strSQL = strSQL & " Where DENPYO_DATE < ?"      '処理期間内
        prms.Add(udate)
        If NendoKubun = 1 And objKamoku.Yobi1 = 2 Then
            strSQL = strSQL & " And DENPYO_DATE >= ?"
            prms.Add(kisyubi)

        End If

        strSQL = strSQL & " And KAIINN_NO = ?"
        prms.Add(objKaiinn.KaiinnNo)
        strSQL = strSQL & " And KAIINN_SNO = ?"
        prms.Add(SNo)
        '勘定科目に応じて、貸借の検索キーを変える
        If imode = 1 Then
            strSQL = strSQL & " And KASI_KAMOKU_CD = ?"
            prms.Add(Microsoft.VisualBasic.Left(kamokucd, 2))
        Else
            strSQL = strSQL & " And KASI_MKAMOKU_CD = ?"
            prms.Add(mkamokucd)
        End If

        Try
            cnDB.Open()
            cmdDB = fnCreateCommand(strSQL, cnDB, prms)
            drDB = cmdDB.ExecuteReader
            If Not drDB.Read Then
                Kasikei = 0
            Else
                Kasikei = common.NCK(drDB("KINGAKU").ToString, "0")
            End If

            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0",
                           MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
            Return -1
        End Try

        '前日までの残高
        If objKamoku.ZanKubun = 0 Then
            ulzangaku = Kisyuzan + Karikei - Kasikei      '前残高合計
        Else
            ulzangaku = Kisyuzan - Karikei + Kasikei     '前残高合計

        End If
        ulkarikei = Karikei
        ulkasikei = Kasikei
        Return 0
    End Function
    '======================================================================
    '機能：指定年度の期首から期末までの貸借合計の計算（枝番対応）
    '
    '引数：  勘定科目コード
    '        対象年度
    '           該当年度の期首年月日
    '           該当決算月日   （決算日）
    '  iid              1:      科目ＣＤ２桁での集計処理
    '                   その他:  科目ＭＣＤ４桁での集計処理
    ' 戻り値　0:   正　常   -1:   エラー
    '
    '======================================================================
    Public Function fnApp_ZenKeiNenkan(ByVal kamokucd As String, ByVal uNen As Integer,
                                       ByRef ulKariKei As Decimal, ByRef ulKasiKei As Decimal, Optional iid As Integer = 0) As Integer
        ' Sums the KARI and KASI sides of one account over a whole accounting year, for
        ' objKaiinn's KaiinnNo and KaiinnSno. The window runs from uNen with objKaiinn.Kisyunbi
        ' through fnApp_KaikeiLastDate(uNen), both ends inclusive. Only the two sums come back; no
        ' balance is produced. Example: uNen 2024 with Kisyunbi "0401" covers 20240401 to
        ' 20250331, and with "0101" it covers 20240101 to 20241231.
        Dim cnDB As New OleDbConnection
        Dim cmdDB As OleDbCommand
        Dim drDB As OleDbDataReader
        Dim strSQL As String
        Dim Karikei As Decimal = 0
        Dim Kasikei As Decimal = 0
        Dim uRet As Integer
        Dim mkamokucd As String
        Dim Kisyuzan As Decimal = 0

        If objKaiinn Is Nothing Then
            Return -1
        End If

        If Len(Trim(kamokucd)) > 2 Then
            mkamokucd = Trim(kamokucd)
        Else
            mkamokucd = Trim(kamokucd) & "00"
        End If
        ' kamokucd is passed unpadded, but fnApp_GetKamokuInfo pads it the same way, so it looks
        ' up the same code as mkamokucd. A missing or failing lookup ends the function with -1
        ' before any query runs.
        uRet = fnApp_GetKamokuInfo(objKaiinn.KaiinnNo, objKaiinn.KaiinnSno, kamokucd)
        If uRet <> 0 Then
            Return -1
        End If
        '決算月の期首年月日、決算期末年月日の計算
        Dim uStDate As String = Format(uNen, "0000") & Format(objKaiinn.Kisyunbi, "0000")  '期首年月日 
        Dim uLastDate As String = fnApp_KaikeiLastDate(uNen)            '期末年月日

        '指定年度の貸借方の合計額

        strSQL = ""
        strSQL = strSQL & "Select SUM(DENPYO_KINGAKU) as KINGAKU From DAT_SIWAKE"
        Dim prms As New List(Of Object)
        strSQL = strSQL & " Where DENPYO_DATE >= ?"      '期首年月日から
        prms.Add(uStDate)
        strSQL = strSQL & " And DENPYO_DATE <= ?"      '期末年月日
        prms.Add(uLastDate)

        ' iid 1 compares the two-digit KARI_KAMOKU_CD with the first two characters of the padded
        ' code ("1203" gives "12") and sums every code under it. The default of 0 sums only the
        ' exact four-digit code. The KASI query below uses the same switch.
        If iid = 1 Then
            strSQL = strSQL & " And KARI_KAMOKU_CD = ?"
            prms.Add(Microsoft.VisualBasic.Left(mkamokucd, 2))
        Else
            strSQL = strSQL & " And KARI_MKAMOKU_CD = ?"
            prms.Add(mkamokucd)
        End If

        strSQL = strSQL & " And KAIINN_NO = ?"
        prms.Add(objKaiinn.KaiinnNo)
        strSQL = strSQL & " And KAIINN_SNO = ?"
        prms.Add(objKaiinn.KaiinnSno)
        cnDB.ConnectionString =
            "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"
        Try
            cnDB.Open()
            cmdDB = fnCreateCommand(strSQL, cnDB, prms)
            drDB = cmdDB.ExecuteReader
            If Not drDB.Read Then
                Karikei = 0
            Else
                Karikei = common.NCK(drDB("KINGAKU").ToString, "0")
            End If

            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0",
                           MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
            Return -1
        End Try

        '該当科目が貸方科目の貸借方の合計額を求める
        strSQL = ""
        strSQL = strSQL & "Select SUM(DENPYO_KINGAKU) as KINGAKU From DAT_SIWAKE"
        prms = New List(Of Object)
        strSQL = strSQL & " Where DENPYO_DATE >= ?"
        prms.Add(uStDate)
        strSQL = strSQL & " And DENPYO_DATE <= ?"      '処理期間内
        prms.Add(uLastDate)

        If iid = 1 Then
            strSQL = strSQL & " And KASI_KAMOKU_CD = ?"
            prms.Add(Microsoft.VisualBasic.Left(mkamokucd, 2))
        Else
            strSQL = strSQL & " And KASI_MKAMOKU_CD = ?"
            prms.Add(mkamokucd)
        End If
        strSQL = strSQL & " And KAIINN_NO = ?"
        prms.Add(objKaiinn.KaiinnNo)
        strSQL = strSQL & " And KAIINN_SNO = ?"
        prms.Add(objKaiinn.KaiinnSno)
        Try
            cnDB.Open()
            cmdDB = fnCreateCommand(strSQL, cnDB, prms)
            drDB = cmdDB.ExecuteReader
            If Not drDB.Read Then
                Kasikei = 0
            Else
                Kasikei = common.NCK(drDB("KINGAKU").ToString, "0")
            End If

            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0",
                           MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
            Return -1
        End Try

        ' The ByRef outputs are set only after both queries succeed, so on -1 the caller's values
        ' are left unchanged.
        ulKariKei = Karikei
        ulKasiKei = Kasikei

        Return 0
    End Function
    '======================================================================
    '機能：指定月の処理期間内の貸借合計の計算（枝番対応）
    '
    '引数：  勘定科目コード
    '        処理日付
    '      
    ' 戻り値　0:   正　常   -1:   エラー
    '
    '======================================================================
    Public Function fnApp_ZenKei2(ByVal kamokucd As String, ByVal uNen As Integer, ByVal uTuki As Integer,
                                  ByVal fromDate As String, ByVal toDate As String, ByRef ulKariKei As Decimal, ByRef ulKasiKei As Decimal,
                                  imode As Integer, Optional iid As Integer = 0) As Integer
        ' Sums the KARI and KASI sides of one account for accounting month uTuki of uNen, narrowed
        ' by fromDate and toDate (yyyymmdd strings). The month runs from the Kisyunbi day of uTuki
        ' to fnApp_TukiLastDate(uNen, uTuki). fromDate raises the start, and toDate lowers the
        ' end, only when that date falls inside accounting month uTuki. Results come back in
        ' ulKariKei and ulKasiKei; no balance is computed.
        Dim cnDB As New OleDbConnection
        Dim cmdDB As OleDbCommand
        Dim drDB As OleDbDataReader
        Dim strSQL As String
        Dim Karikei As Decimal = 0
        Dim Kasikei As Decimal = 0
        Dim uRet As Integer
        Dim mkamokucd As String
        Dim Kisyuzan As Decimal = 0
        Dim uStDate As String   '処理期間開始日付
        Dim uLastDate As String     '処理期間最終日付
        Dim iwkNen As Integer
        Dim iwkTuki As Integer
        Dim iwkHi As Integer
        Dim iKaikei As Integer


        If objKaiinn Is Nothing Then
            Return -1
        End If

        If Len(Trim(kamokucd)) > 2 Then
            mkamokucd = Trim(kamokucd)
        Else
            mkamokucd = Trim(kamokucd) & "00"
        End If
        uRet = fnApp_GetKamokuInfo(objKaiinn.KaiinnNo, objKaiinn.KaiinnSno, kamokucd)
        If uRet <> 0 Then
            Return -1
        End If

        '処理期間開始日付、処理期間最終日付の計算
        uStDate = Format(uNen, "0000") & Format(uTuki, "00") & Microsoft.VisualBasic.Right(Format(objKaiinn.Kisyunbi, "0000"), 2)       '処理期間開始日付
        uLastDate = fnApp_TukiLastDate(uNen, uTuki)                             '処理期間最終日付

        ' fromDate and toDate are split into year, month and day and converted to Integer, then to
        ' Long by CLng. These conversions run outside any Try, so a date whose parts are not
        ' numeric raises an exception to the caller instead of producing -1.
        iwkNen = Microsoft.VisualBasic.Left(fromDate, 4)
        iwkTuki = Microsoft.VisualBasic.Mid(fromDate, 5, 2)
        iwkHi = Microsoft.VisualBasic.Right(fromDate, 2)
        iKaikei = fnApp_KaikeiTuki(iwkNen, iwkTuki, iwkHi)

        ' Example with Kisyunbi "0101", uNen 2024 and uTuki 3: fromDate "20240315" lies in
        ' accounting month 3 and is later than "20240301", so the window starts at 20240315.
        ' fromDate "20240110" lies in month 1, so the start stays at 20240301.
        If uTuki = iKaikei Then
            If CLng(fromDate) > CLng(uStDate) Then
                uStDate = fromDate
            End If
        End If

        iwkNen = Microsoft.VisualBasic.Left(toDate, 4)
        iwkTuki = Microsoft.VisualBasic.Mid(toDate, 5, 2)
        iwkHi = Microsoft.VisualBasic.Right(toDate, 2)
        iKaikei = fnApp_KaikeiTuki(iwkNen, iwkTuki, iwkHi)

        ' The end is handled the same way: toDate "20240320" in month 3 cuts uLastDate from
        ' 20240331 to 20240320, while a toDate in any other accounting month leaves uLastDate as
        ' it is.
        If uTuki = iKaikei Then
            If CLng(toDate) < CLng(uLastDate) Then
                uLastDate = toDate
            End If
        End If



        strSQL = ""
        strSQL = strSQL & "Select SUM(DENPYO_KINGAKU) as KINGAKU From DAT_SIWAKE"
        Dim prms As New List(Of Object)
        ' imode 1 uses the clamped month start as the lower bound; any other imode uses fromDate
        ' directly. The upper bound is uLastDate in both cases. Example: imode 0 with fromDate
        ' "20240101" and uTuki 3 sums from 20240101 up to the end of accounting month 3.
        If imode = 1 Then
            strSQL = strSQL & " Where DENPYO_DATE >= ?"      '処理期間内
            prms.Add(uStDate)
        Else
            strSQL = strSQL & " Where DENPYO_DATE >= ?"      '処理期間内
            prms.Add(fromDate)
        End If


        strSQL = strSQL & " And DENPYO_DATE <= ?"      '処理期間内
        prms.Add(uLastDate)

        If iid = 1 Then
            strSQL = strSQL & " And KARI_KAMOKU_CD = ?"
            prms.Add(Microsoft.VisualBasic.Left(mkamokucd, 2))
        Else
            strSQL = strSQL & " And KARI_MKAMOKU_CD = ?"
            prms.Add(mkamokucd)
        End If

        strSQL = strSQL & " And KAIINN_NO = ?"
        prms.Add(objKaiinn.KaiinnNo)
        strSQL = strSQL & " And KAIINN_SNO = ?"
        prms.Add(objKaiinn.KaiinnSno)
        cnDB.ConnectionString =
            "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"
        Try
            cnDB.Open()
            cmdDB = fnCreateCommand(strSQL, cnDB, prms)
            drDB = cmdDB.ExecuteReader
            If Not drDB.Read Then
                Karikei = 0
            Else
                Karikei = common.NCK(drDB("KINGAKU").ToString, "0")
            End If

            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0",
                           MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
            Return -1
        End Try

        '該当科目が貸方科目の貸借方の合計額を求める
        strSQL = ""
        strSQL = strSQL & "Select SUM(DENPYO_KINGAKU) as KINGAKU From DAT_SIWAKE"
        prms = New List(Of Object)
        If imode = 1 Then
            strSQL = strSQL & " Where DENPYO_DATE >= ?"      '処理期間内
            prms.Add(uStDate)
        Else
            strSQL = strSQL & " Where DENPYO_DATE >= ?"      '処理期間内
            prms.Add(fromDate)
        End If
        strSQL = strSQL & " And DENPYO_DATE <= ?"      '処理期間内
        prms.Add(uLastDate)

        If iid = 1 Then
            strSQL = strSQL & " And KASI_KAMOKU_CD = ?"
            prms.Add(Microsoft.VisualBasic.Left(mkamokucd, 2))
        Else
            strSQL = strSQL & " And KASI_MKAMOKU_CD = ?"
            prms.Add(mkamokucd)
        End If
        strSQL = strSQL & " And KAIINN_NO = ?"
        prms.Add(objKaiinn.KaiinnNo)
        strSQL = strSQL & " And KAIINN_SNO = ?"
        prms.Add(objKaiinn.KaiinnSno)

        Try
            cnDB.Open()
            cmdDB = fnCreateCommand(strSQL, cnDB, prms)
            drDB = cmdDB.ExecuteReader
            If Not drDB.Read Then
                Kasikei = 0
            Else
                Kasikei = common.NCK(drDB("KINGAKU").ToString, "0")
            End If

            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0",
                           MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
            Return -1
        End Try

        ulKariKei = Karikei
        ulKasiKei = Kasikei

        Return 0
    End Function

    '======================================================================
    '機能：指定期間、指定科目、相手先の貸借合計を求める
    '
    '引数：  勘定科目コード
    '        処理日付
    '  Byref ulkarikei Byref ulkasikei
    ' 戻り値　0:   正　常   -1:   エラー
    '======================================================================
    Public Function fnAPP_ZenKei3(ByVal kamokucd As String, ByVal uNen As Integer, ByVal uTuki As Integer,
                               ByVal aitecd As String,
                               ByRef ulkarikei As Decimal, ByRef ulkasikei As Decimal, imode As Integer,
                                   Optional iid As Integer = 0) As Integer
        ' Sums the KARI and KASI sides of one account for one AITESAKI_CD. imode 1 uses accounting
        ' month uTuki of uNen, from the Kisyunbi day to fnApp_TukiLastDate. Any other imode uses
        ' the accounting year, from uNen with Kisyunbi through fnApp_KaikeiLastDate. iid 1
        ' switches to the two-digit code. objKaiinn must already hold a loaded instance, because
        ' it is read directly with no Nothing check.
        Dim cnDB As New OleDbConnection
        Dim cmdDB As OleDbCommand
        Dim drDB As OleDbDataReader
        Dim strSQL As String
        Dim Karikei As Decimal = 0
        Dim Kasikei As Decimal = 0
        Dim uRet As Integer
        Dim mkamokucd As String
        Dim Kisyuzan As Decimal = 0

        cnDB.ConnectionString =
            "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"

        '科目マスタを基に、複数の科目を元帳対応
        If Len(Trim(kamokucd)) > 2 Then
            mkamokucd = Trim(kamokucd)
        Else
            mkamokucd = Trim(kamokucd) & "00"
        End If
        uRet = fnApp_GetKamokuInfo(objKaiinn.KaiinnNo, objKaiinn.KaiinnSno, mkamokucd)
        If uRet <> 0 Then
            Return -1
        End If

        '決算月の期首年月日、決算期末年月日の計算
        Dim uStDate As String = Format(uNen, "0000") & Format(objKaiinn.Kisyunbi, "0000")  '期首年月日
        Dim uLastDate As String = fnApp_KaikeiLastDate(uNen)            '期末年月日

        ' Both windows are computed first and one is chosen below. Example: uNen 2024, uTuki 5 and
        ' Kisyunbi "0401" give a month window of 20240501–20240531 and a year window of
        ' 20240401–20250331.
        Dim uWkStDate As String = Format(uNen, "0000") & Format(uTuki, "00") & Microsoft.VisualBasic.Right(Format(objKaiinn.Kisyunbi, "0000"), 2)       '月初
        Dim uWkLastDate As String = fnApp_TukiLastDate(uNen, uTuki)   '月末
        '２．該当科目が借方科目の場合の貸借方の合計額を求める
        strSQL = ""
        strSQL = strSQL & "Select SUM(DENPYO_KINGAKU) as KINGAKU From DAT_SIWAKE"

        Dim prms As New List(Of Object)
        If imode = 1 Then               '月度変更時
            strSQL = strSQL & " Where DENPYO_DATE >= ?"      '月初
            prms.Add(uWkStDate)
            strSQL = strSQL & " And DENPYO_DATE <= ?"      '月末
            prms.Add(uWkLastDate)
        Else
            strSQL = strSQL & " Where DENPYO_DATE >= ?"
            prms.Add(uStDate)
            strSQL = strSQL & " And DENPYO_DATE <= ?"      '処理期間内
            prms.Add(uLastDate)
        End If

        If iid = 1 Then
            strSQL = strSQL & " And KARI_KAMOKU_CD = ?"
            prms.Add(Microsoft.VisualBasic.Left(mkamokucd, 2))
        Else
            strSQL = strSQL & " And KARI_MKAMOKU_CD = ?"
            prms.Add(mkamokucd)
        End If

        strSQL = strSQL & " And KAIINN_NO = ?"
        prms.Add(objKaiinn.KaiinnNo)
        strSQL = strSQL & " And KAIINN_SNO = ?"
        prms.Add(objKaiinn.KaiinnSno)
        ' AITESAKI_CD is the last placeholder in both queries and its value is appended last,
        ' keeping the positional order.
        strSQL = strSQL & " And AITESAKI_CD = ?"
        prms.Add(aitecd)
        Try
            cnDB.Open()
            cmdDB = fnCreateCommand(strSQL, cnDB, prms)
            drDB = cmdDB.ExecuteReader
            If Not drDB.Read Then
                Karikei = 0
            Else
                Karikei = common.NCK(drDB("KINGAKU").ToString, "0")
            End If

            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0",
                           MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
            Return -1
        End Try

        '３．該当科目が貸方科目の貸借方の合計額を求める
        strSQL = ""
        strSQL = strSQL & "Select SUM(DENPYO_KINGAKU) as KINGAKU From DAT_SIWAKE"
        prms = New List(Of Object)
        If imode = 1 Then               '月度変更時
            strSQL = strSQL & " Where DENPYO_DATE >= ?"      '月初
            prms.Add(uWkStDate)
            strSQL = strSQL & " And DENPYO_DATE <= ?"      '月末
            prms.Add(uWkLastDate)
        Else
            strSQL = strSQL & " Where DENPYO_DATE >= ?"
            prms.Add(uStDate)
            strSQL = strSQL & " And DENPYO_DATE <= ?"      '処理期間内
            prms.Add(uLastDate)
        End If

        If iid = 1 Then
            strSQL = strSQL & " And KASI_KAMOKU_CD = ?"
            prms.Add(Microsoft.VisualBasic.Left(mkamokucd, 2))
        Else
            strSQL = strSQL & " And KASI_MKAMOKU_CD = ?"
            prms.Add(mkamokucd)
        End If
        strSQL = strSQL & " And KAIINN_NO = ?"
        prms.Add(objKaiinn.KaiinnNo)
        strSQL = strSQL & " And KAIINN_SNO = ?"
        prms.Add(objKaiinn.KaiinnSno)
        strSQL = strSQL & " And AITESAKI_CD = ?"
        prms.Add(aitecd)
        Try
            cnDB.Open()
            cmdDB = fnCreateCommand(strSQL, cnDB, prms)
            drDB = cmdDB.ExecuteReader
            If Not drDB.Read Then
                Kasikei = 0
            Else
                Kasikei = common.NCK(drDB("KINGAKU").ToString, "0")
            End If

            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0",
                           MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
            Return -1
        End Try

        ulkarikei = Karikei
        ulkasikei = Kasikei

        Return 0
    End Function

    '======================================================================
    '機能：月度毎の最終日付を求め、yyyymmdd形式に変換する
    '
    '======================================================================
    Public Function fnApp_TukiLastDate(nen As Integer, tuki As Integer) As String
        '月の最終の日付の取得
        Dim fromDate As String
        ' Returns, as yyyymmdd, the last day of the accounting month that starts on the Kisyunbi
        ' day of month tuki. It builds that start date, adds one month and subtracts one day.
        ' Example: Kisyunbi "0101", nen 2024 and tuki 2 give 2024/02/01, then 2024/03/01, then
        ' "20240229". With a Kisyunbi day of 21 and tuki 1, the result is "20240220".
        ' objKaiinn.Kisyunbi must already be loaded.
        Dim toDate As String
        Dim buf As Date
        fromDate = Format(nen, "0000") & "/" & Format(tuki, "00") & "/" &
                  Microsoft.VisualBasic.Right(Format(objKaiinn.Kisyunbi, "0000"), 2)  '月初日付
        ' CDate throws when the start date does not exist, for example a Kisyunbi day of 31 with
        ' tuki 4, or 30 with tuki 2. Nothing catches the exception here.
        buf = DateAdd(DateInterval.Month, 1, CDate(fromDate))
        buf = DateAdd(DateInterval.Day, -1, buf)                '月末日付
        toDate = Format(Year(buf), "0000") & Format(Month(buf), "00") & Format(DateAndTime.Day(buf), "00")

        Return toDate

    End Function

    '******************************************************************
    '機能：該当年月日が属する会計月の年を求める
    '
    '関数：Function fnApp_KaikeiNen(nen As Integer, tuki As Integer, hi As Integer) As Integer
    '
    '入力：nen    年
    '　　：tuki   月
    '　　：hi     日
    '戻値：年
    '******************************************************************
    Public Function fnApp_KaikeiNen(nen As Integer, tuki As Integer, hi As Integer) As Integer
        ' Returns the calendar year of the accounting month that contains nen/tuki/hi, where
        ' accounting months start on the Kisyunbi day. A date before that day in its calendar
        ' month belongs to the previous accounting month, so the year is taken one month back. A
        ' date after fnApp_TukiLastDate(nen, tuki) takes the year one month ahead. Otherwise nen
        ' is returned. Example: with Kisyunbi "0121", 2024/01/10 is before 20240121; one month
        ' back is 2023/12/10, so the result is 2023.
        Dim taisyoDate As Long
        Dim chkDate As Long
        Dim ilastDate As Long
        Dim iFromDate As String
        Dim wkDate As Date


        ' The yyyymmdd strings are assigned to Long, so the comparisons below are numeric. They
        ' give the right order only because Format pads every part to its width.
        taisyoDate = Format(nen, "0000") & Format(tuki, "00") & Format(hi, "00")

        iFromDate = Format(nen, "0000") & "/" & Format(tuki, "00") & "/" & Format(hi, "00")
        chkDate = (Format(nen, "0000") & Format(tuki, "00") &          '会計初日
        Microsoft.VisualBasic.Right(Format(objKaiinn.Kisyunbi, "0000"), 2))
        ilastDate = fnApp_TukiLastDate(nen, tuki)                             '処理期間最終日付

        If taisyoDate < chkDate Then
            wkDate = DateAdd(DateInterval.Month, -1, CDate(iFromDate))
            Return Year(wkDate)
        Else
            If taisyoDate > ilastDate Then
                wkDate = DateAdd(DateInterval.Month, 1, CDate(iFromDate))
                Return Year(wkDate)
            Else
                Return nen
            End If
        End If

    End Function

    '******************************************************************
    '機能：該当年月日が属する会計月を求める
    '
    '関数：Function fnApp_KaikeiTuki(nen As Integer, tuki As Integer, hi As Integer) As Integer
    '
    '入力：nen    年
    '　　：tuki   月
    '　　：hi     日
    '戻値：月
    '******************************************************************
    Public Function fnApp_KaikeiTuki(nen As Integer, tuki As Integer, hi As Integer) As Integer
        ' Applies the same tests as fnApp_KaikeiNen but returns the month. Example with Kisyunbi
        ' "0121": 2024/01/10 gives 12, and 2024/01/25 gives 1 because it lies between 20240121 and
        ' 20240220. With a day of "01", every valid date lies inside its own calendar month's
        ' range, so tuki comes back unchanged. fnApp_ZenKei2 uses the result to decide whether
        ' fromDate and toDate fall in the requested month.
        Dim taisyoDate As Long
        Dim chkDate As Long
        Dim ilastDate As Long
        Dim iFromDate As String
        Dim wkDate As Date

        taisyoDate = Format(nen, "0000") & Format(tuki, "00") & Format(hi, "00")        '対象日

        iFromDate = Format(nen, "0000") & "/" & Format(tuki, "00") & "/" & Format(hi, "00")

        chkDate = (Format(nen, "0000") & Format(tuki, "00") &
                  Microsoft.VisualBasic.Right(Format(objKaiinn.Kisyunbi, "0000"), 2))   '会計初日

        ilastDate = fnApp_TukiLastDate(nen, tuki)                 '処理期間末日

        If taisyoDate < chkDate Then
            ' DateAdd clamps the day when the target month is shorter (2024/03/31 minus one month
            ' is 2024/02/29). Only the month of the result is used, so the clamping does not
            ' matter.
            wkDate = DateAdd(DateInterval.Month, -1, CDate(iFromDate))
            Return Month(wkDate)
        Else
            If taisyoDate > ilastDate Then
                wkDate = DateAdd(DateInterval.Month, 1, CDate(iFromDate))
                Return Month(wkDate)
            Else
                Return tuki
            End If
        End If
    End Function

    '***********************************************************************
    '機能　　　　： 会員マスタからObjectへの設定
    '関数名　　　： fnApp_GetKaiinnInfo
    '引数　　　　： KaiinnNo
    '　　　　　　　KaiinnSno
    '戻り値　　　： 0:正常 1:該当なし -1:エラー
    '機能説明　　：会員マスタオブジェクトへの設定
    '備　　考　　：
    '***********************************************************************
    Public Function fnApp_GetKaiinnInfo(ByVal kaiinnNo As String, ByVal kaiinnSno As String) As Integer
        ' Loads one MST_KAIINN row into objKaiinn, which the rest of the module reads for member
        ' numbers, Div, Out and Kisyunbi. With both arguments empty it binds no parameters and
        ' takes the first row the reader returns among KAIINN_NO below 999998. Otherwise it
        ' matches the exact number pair. Returns 0 when a row was loaded, 1 when none matched
        ' (objKaiinn then keeps its earlier values), and -1 with a message box on exceptions.
        Dim cnDB As New OleDbConnection
        Dim cmdDB As OleDbCommand
        Dim drDB As OleDbDataReader
        Dim strSQL As String


        cnDB.ConnectionString =
                    "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" &
                    Application.StartupPath & "\aoiro6_h.mdb"

        strSQL = ""
        strSQL = strSQL & "Select "
        strSQL = strSQL & "KAIINN_NO,"
        strSQL = strSQL & "KAIINN_SNO,"
        strSQL = strSQL & "KAIINN_DIV,"
        strSQL = strSQL & "KAIINN_OUT,"
        strSQL = strSQL & "KAIINN_NAME,"
        strSQL = strSQL & "KAIINN_ADD1,"
        strSQL = strSQL & "KAIINN_ADD2,"
        strSQL = strSQL & "KAIINN_SYOUGOU,"
        strSQL = strSQL & "KAIINN_NEN,"
        strSQL = strSQL & "KAIINN_KISYUBI,"
        strSQL = strSQL & "KAIINN_MAILK,"
        strSQL = strSQL & "KAIINN_MAILJ,"
        strSQL = strSQL & "KAIINN_ZEIKUBUN,"
        strSQL = strSQL & "KAIINN_ZEI_LOCK"
        strSQL = strSQL & " From MST_KAIINN"

        Dim prms As New List(Of Object)
        ' The unfiltered branch needs both arguments empty. An empty kaiinnNo with a non-empty
        ' kaiinnSno still binds both values and matches exactly.
        If kaiinnNo = "" And kaiinnSno = "" Then
            strSQL = strSQL & " Where KAIINN_NO < 999998"
        Else
            strSQL = strSQL & " Where KAIINN_NO = ?"
            prms.Add(kaiinnNo)
            strSQL = strSQL & " And KAIINN_SNO = ?"
            prms.Add(kaiinnSno)

        End If


        Try
            cnDB.Open()
            cmdDB = fnCreateCommand(strSQL, cnDB, prms)

            drDB = cmdDB.ExecuteReader
            If Not drDB.Read Then
                cnDB.Close()
                Return 1


            End If


            ' The number is padded to five digits, so KAIINN_NO 42 becomes "00042". An empty or
            ' NULL column passes through common.NCK with "0" before CLng; if CLng cannot convert
            ' the result, the exception is caught and the function returns -1.
            objKaiinn.KaiinnNo = Format(CLng(common.NCK(drDB("KAIINN_NO").ToString, "0")), "00000")
            objKaiinn.KaiinnSno = common.NCK(drDB("KAIINN_SNO").ToString, "0")
            objKaiinn.Div = common.NCK(drDB("KAIINN_DIV").ToString, "0")
            objKaiinn.Out = common.NCK(drDB("KAIINN_OUT").ToString, "0")
            objKaiinn.Name = common.NCK(drDB("KAIINN_NAME").ToString, "")
            objKaiinn.Add1 = common.NCK(drDB("KAIINN_ADD1").ToString, "")
            objKaiinn.Add2 = common.NCK(drDB("KAIINN_ADD2").ToString, "")
            objKaiinn.Syougou = common.NCK(drDB("KAIINN_SYOUGOU").ToString, "")
            objKaiinn.Nen = Format(CInt(common.NCK(drDB("KAIINN_NEN").ToString, "0")), "0000")
            ' KAIINN_KISYUBI 401 becomes "0401". The date helpers take its first two characters as
            ' the month ("04") and its last two as the day ("01"), so the four-digit width is
            ' required.
            objKaiinn.Kisyunbi = Format(CInt(common.NCK(drDB("KAIINN_KISYUBI").ToString, "0")), "0000")
            objKaiinn.Mailk = common.NCK(drDB("KAIINN_MAILK").ToString, "")
            objKaiinn.Mailj = common.NCK(drDB("KAIINN_MAILJ").ToString, "")
            objKaiinn.Zeikubun = common.NCK(drDB("KAIINN_ZEIKUBUN").ToString, "0")
            objKaiinn.Zeilock = common.NCK(drDB("KAIINN_ZEI_LOCK").ToString, "0")

        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cnDB.State = ConnectionState.Open Then cnDB.Close()
            Return -1
        End Try

        cnDB.Close()
        Return 0

    End Function
    '***********************************************************************
    '機能　　　　： 科目マスタからObjectへの設定
    '関数名　　　： fnApp_GetKamokuInfo
    '引数　　　　： Umcd
    '　　　　　　　Umsb
    '　　　　　　　Ukcd
    '戻り値　　　： 0:正常 1:該当なし -1:エラー
    '機能説明　　：
    '備　　考　　：
    '***********************************************************************
    Public Function fnApp_GetKamokuInfo(ByVal umcd As String, ByVal umsb As String,
                                   ByVal ukcd As String) As Integer
        ' Loads into objKamoku the MST_KAMOKU row for member umcd, SNo umsb and a four-digit code,
        ' where ukcd gets "00" appended when it has two characters or fewer, and KAMOKU_YOBI5 = 0.
        ' Returns 0 when a row was loaded, 1 when none matched, and -1 on any exception, without a
        ' message box. On 1 or -1 objKamoku is not cleared: it may still describe an earlier
        ' account, or be partly overwritten if the exception came during assignment. Every caller
        ' in this module stops on a nonzero return.
        Dim cnDB As New OleDbConnection
        Dim drDB As OleDbDataReader
        Dim strSQL, kamokucd As String
        Dim cmdDB As OleDbCommand
        Dim daDB As New OleDbDataAdapter
        Dim ds As New DataSet("科目マスタ")


        If Len(Trim(ukcd)) > 2 Then
            kamokucd = Trim(ukcd)
        Else
            kamokucd = Trim(ukcd) & "00"

        End If

        cnDB.ConnectionString =
                    "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" &
                    Application.StartupPath & "\aoiro6_h.mdb"

        strSQL = ""
        strSQL = strSQL & "Select "
        strSQL = strSQL & "KAIINN_NO,"
        strSQL = strSQL & "KAIINN_SNO,"
        strSQL = strSQL & "MKAMOKU_CD,"
        strSQL = strSQL & "KAMOKU_CD,"
        strSQL = strSQL & "HOJYO_CD,"
        strSQL = strSQL & "KAMOKU_NAME,"
        strSQL = strSQL & "KAMOKU_ZAN,"
        strSQL = strSQL & "KAMOKU_HOJYO,"
        strSQL = strSQL & "KAMOKU_KISYUZAN,"
        strSQL = strSQL & "KAMOKU_INPGNO,"
        strSQL = strSQL & "KAMOKU_TAIGNO,"
        strSQL = strSQL & "KAMOKU_SONGNO,"
        strSQL = strSQL & "KAMOKU_SYUGNO,"
        strSQL = strSQL & "KAMOKU_INPNAME,"
        strSQL = strSQL & "KAMOKU_TAINAME,"
        strSQL = strSQL & "KAMOKU_SONNAME,"
        strSQL = strSQL & "KAMOKU_SYUNAME,"
        strSQL = strSQL & "KAMOKU_YOBI1,"
        strSQL = strSQL & "KAMOKU_YOBI2,"
        strSQL = strSQL & "KAMOKU_YOBI3,"
        strSQL = strSQL & "KAMOKU_YOBI4,"
        strSQL = strSQL & "KAMOKU_YOBI5,"
        strSQL = strSQL & "KAMOKU_ZEIKUBUN,"
        strSQL = strSQL & "KAMOKU_KEIGENZEIRITU_CD"
        strSQL = strSQL & " From MST_KAMOKU "

        Dim prms As New List(Of Object)
        strSQL = strSQL & " Where KAIINN_NO = ?"
        prms.Add(umcd)
        strSQL = strSQL & " And KAIINN_SNO = ?"
        prms.Add(umsb)
        strSQL = strSQL & " And MKAMOKU_CD = ?"
        prms.Add(kamokucd)
        strSQL = strSQL & " And KAMOKU_YOBI5 = 0"

        Try
            cnDB.Open()
            cmdDB = fnCreateCommand(strSQL, cnDB, prms)

            drDB = cmdDB.ExecuteReader
            If Not drDB.Read Then
                If cnDB.State = ConnectionState.Open Then
                    cnDB.Close()
                End If
                Return 1

            End If


            ' Codes are padded to fixed widths. MKamoku_cd gets four digits (12 becomes "0012"),
            ' and Kamoku_cd and Hojyo_cd get two (3 becomes "03"). ZanKubun is stored as an
            ' Integer, and the balance functions read it to choose the sign of the result.
            objKamoku.KaiinnNo = Format(CLng(common.NCK(drDB("KAIINN_NO").ToString, "0")), "00000")
            objKamoku.KaiinnSno = common.NCK(drDB("KAIINN_SNO").ToString, "0")
            objKamoku.MKamoku_cd = Format(CInt(common.NCK(drDB("MKAMOKU_CD").ToString, "0")), "0000")
            objKamoku.Kamoku_cd = Format(CInt(common.NCK(drDB("KAMOKU_CD").ToString, "0")), "00")
            objKamoku.Hojyo_cd = Format(CInt(common.NCK(drDB("HOJYO_CD").ToString, "0")), "00")
            objKamoku.Kamoku_Name = common.NCK(drDB("KAMOKU_NAME").ToString, "")
            objKamoku.ZanKubun = CInt(common.NCK(drDB("KAMOKU_ZAN").ToString, "0"))
            objKamoku.Hojyo = common.NCK(drDB("KAMOKU_HOJYO").ToString, "0")
            objKamoku.Kisyuzan = common.NCK(drDB("KAMOKU_KISYUZAN").ToString, "0")
            objKamoku.Inpgno = common.NCK(drDB("KAMOKU_INPGNO").ToString, "0")
            objKamoku.TaiGno = common.NCK(drDB("KAMOKU_TAIGNO").ToString, "0")
            objKamoku.SonGno = common.NCK(drDB("KAMOKU_SONGNO").ToString, "0")
            objKamoku.SyuGno = common.NCK(drDB("KAMOKU_SYUGNO").ToString, "0")
            objKamoku.InpName = common.NCK(drDB("KAMOKU_INPNAME").ToString, "")
            objKamoku.TaiName = common.NCK(drDB("KAMOKU_TAINAME").ToString, "")
            objKamoku.SonName = common.NCK(drDB("KAMOKU_SONNAME").ToString, "")
            objKamoku.SyuName = common.NCK(drDB("KAMOKU_SYUNAME").ToString, "")
            objKamoku.Yobi1 = common.NCK(drDB("KAMOKU_YOBI1").ToString, "0")
            objKamoku.Yobi2 = common.NCK(drDB("KAMOKU_YOBI2").ToString, "0")
            objKamoku.Yobi3 = common.NCK(drDB("KAMOKU_YOBI3").ToString, "0")
            objKamoku.Yobi4 = common.NCK(drDB("KAMOKU_YOBI4").ToString, "0")
            objKamoku.Yobi5 = CInt(common.NCK(drDB("KAMOKU_YOBI5").ToString, "0"))
            objKamoku.ZeiKubun = common.NCK(drDB("KAMOKU_ZEIKUBUN").ToString, "0")
            objKamoku.KeigenZeiritu_cd = common.NCK(drDB("KAMOKU_KEIGENZEIRITU_CD").ToString, "0")

        Catch ex As Exception
            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
            Return -1
        End Try

        cnDB.Close()
        Return 0

    End Function
    '***********************************************************************
    '機能　　　　： 科目マスタからObjectへの設定
    '              但し、選択科目は親科目を除く
    '関数名　　　： fnApp_GetKamokuInfo_Not_Oyakamoku
    '引数　　　　： Umcd
    '　　　　　　　Umsb
    '　　　　　　　Ukcd
    '戻り値　　　： 0:正常 1:該当なし -1:エラー
    '機能説明　　：
    '備　　考　　：
    '***********************************************************************
    Public Function fnApp_GetKamokuInfo_Not_Oyakamoku(ByVal umcd As String, ByVal umsb As String,
                                   ByVal ukcd As String) As Integer
        ' Does the same lookup as fnApp_GetKamokuInfo with an extra KAMOKU_HOJYO <> 1 filter. It
        ' leaves out KAMOKU_KEIGENZEIRITU_CD, so objKamoku.KeigenZeiritu_cd keeps whatever an
        ' earlier lookup stored there. After a row has been loaded, the name check further down
        ' can still return 1.
        Dim cnDB As New OleDbConnection
        Dim drDB As OleDbDataReader
        Dim strSQL, kamokucd As String
        Dim cmdDB As OleDbCommand
        Dim daDB As New OleDbDataAdapter
        Dim ds As New DataSet("科目マスタ")


        If Len(Trim(ukcd)) > 2 Then
            kamokucd = Trim(ukcd)
        Else
            kamokucd = Trim(ukcd) & "00"

        End If

        cnDB.ConnectionString =
                    "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" &
                    Application.StartupPath & "\aoiro6_h.mdb"

        strSQL = ""
        strSQL = strSQL & "Select "
        strSQL = strSQL & "KAIINN_NO,"
        strSQL = strSQL & "KAIINN_SNO,"
        strSQL = strSQL & "MKAMOKU_CD,"
        strSQL = strSQL & "KAMOKU_CD,"
        strSQL = strSQL & "HOJYO_CD,"
        strSQL = strSQL & "KAMOKU_NAME,"
        strSQL = strSQL & "KAMOKU_ZAN,"
        strSQL = strSQL & "KAMOKU_HOJYO,"
        strSQL = strSQL & "KAMOKU_KISYUZAN,"
        strSQL = strSQL & "KAMOKU_INPGNO,"
        strSQL = strSQL & "KAMOKU_TAIGNO,"
        strSQL = strSQL & "KAMOKU_SONGNO,"
        strSQL = strSQL & "KAMOKU_SYUGNO,"
        strSQL = strSQL & "KAMOKU_INPNAME,"
        strSQL = strSQL & "KAMOKU_TAINAME,"
        strSQL = strSQL & "KAMOKU_SONNAME,"
        strSQL = strSQL & "KAMOKU_SYUNAME,"
        strSQL = strSQL & "KAMOKU_YOBI1,"
        strSQL = strSQL & "KAMOKU_YOBI2,"
        strSQL = strSQL & "KAMOKU_YOBI3,"
        strSQL = strSQL & "KAMOKU_YOBI4,"
        strSQL = strSQL & "KAMOKU_YOBI5,"
        strSQL = strSQL & "KAMOKU_ZEIKUBUN"
        strSQL = strSQL & " From MST_KAMOKU "

        Dim prms As New List(Of Object)
        strSQL = strSQL & " Where KAIINN_NO = ?"
        prms.Add(umcd)
        strSQL = strSQL & " And KAIINN_SNO = ?"
        prms.Add(umsb)
        strSQL = strSQL & " And MKAMOKU_CD = ?"
        prms.Add(kamokucd)
        strSQL = strSQL & " And KAMOKU_YOBI5 = 0"
        ' A code whose row has KAMOKU_HOJYO 1 returns 1 here, even though fnApp_GetKamokuInfo
        ' would find it.
        strSQL = strSQL & " And KAMOKU_HOJYO <>1"               '親科目を除く

        Try
            cnDB.Open()
            cmdDB = fnCreateCommand(strSQL, cnDB, prms)

            drDB = cmdDB.ExecuteReader
            If Not drDB.Read Then
                If cnDB.State = ConnectionState.Open Then
                    cnDB.Close()
                End If
                Return 1

            End If


            objKamoku.KaiinnNo = Format(CLng(common.NCK(drDB("KAIINN_NO").ToString, "0")), "00000")
            objKamoku.KaiinnSno = common.NCK(drDB("KAIINN_SNO").ToString, "0")
            objKamoku.MKamoku_cd = Format(CInt(common.NCK(drDB("MKAMOKU_CD").ToString, "0")), "0000")
            objKamoku.Kamoku_cd = Format(CInt(common.NCK(drDB("KAMOKU_CD").ToString, "0")), "00")
            objKamoku.Hojyo_cd = Format(CInt(common.NCK(drDB("HOJYO_CD").ToString, "0")), "00")
            objKamoku.Kamoku_Name = common.NCK(drDB("KAMOKU_NAME").ToString, "")
            objKamoku.ZanKubun = CInt(common.NCK(drDB("KAMOKU_ZAN").ToString, "0"))
            objKamoku.Hojyo = common.NCK(drDB("KAMOKU_HOJYO").ToString, "0")
            objKamoku.Kisyuzan = common.NCK(drDB("KAMOKU_KISYUZAN").ToString, "0")
            objKamoku.Inpgno = common.NCK(drDB("KAMOKU_INPGNO").ToString, "0")
            objKamoku.TaiGno = common.NCK(drDB("KAMOKU_TAIGNO").ToString, "0")
            objKamoku.SonGno = common.NCK(drDB("KAMOKU_SONGNO").ToString, "0")
            objKamoku.SyuGno = common.NCK(drDB("KAMOKU_SYUGNO").ToString, "0")
            objKamoku.InpName = common.NCK(drDB("KAMOKU_INPNAME").ToString, "")
            objKamoku.TaiName = common.NCK(drDB("KAMOKU_TAINAME").ToString, "")
            objKamoku.SonName = common.NCK(drDB("KAMOKU_SONNAME").ToString, "")
            objKamoku.SyuName = common.NCK(drDB("KAMOKU_SYUNAME").ToString, "")
            objKamoku.Yobi1 = common.NCK(drDB("KAMOKU_YOBI1").ToString, "0")
            objKamoku.Yobi2 = common.NCK(drDB("KAMOKU_YOBI2").ToString, "0")
            objKamoku.Yobi3 = common.NCK(drDB("KAMOKU_YOBI3").ToString, "0")
            objKamoku.Yobi4 = common.NCK(drDB("KAMOKU_YOBI4").ToString, "0")
            objKamoku.Yobi5 = common.NCK(drDB("KAMOKU_YOBI5").ToString, "0")
            objKamoku.ZeiKubun = common.NCK(drDB("KAMOKU_ZEIKUBUN").ToString, "0")


        Catch ex As Exception
            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
            Return -1
        End Try


        ' The name check runs when objKaiinn.Out is 1, or when Out is 0 and the code is not
        ' "9800"; any other Out value skips it. A blank Kamoku_Name then returns 1 even though
        ' objKamoku has already been filled from the row. Example: a row for "9800" with a blank
        ' name returns 0 when Out is 0, and 1 when Out is 1.
        If objKaiinn.Out = 1 Or (objKaiinn.Out = 0 And kamokucd <> "9800") Then

            '中区分フラグです 0:中科目、中区分1:中区分勘定科目中区分存在する　その場合科目名称否設定のため
            '次の処理は中科目の科目名称未設定のエラーチェック
            If Trim(common.NCK(objKamoku.Kamoku_Name, "")) = "" Then  ' ９８００は空白もチェックしない
                cnDB.Close()
                Return 1
            End If
        End If
        cnDB.Close()

        Return 0

    End Function

    '********************************************************************************************
    '機能：年月より年度を算出する
    Public Function fnApp_ConvNen(ByVal kisyubi As Integer, ByVal nen As Integer, ByVal tukihi As String) As String
        ' Returns nen or nen + 1 as a four-digit string, depending on whether the month and day in
        ' tukihi come before kisyubi (a month-day number such as 401). tukihi may be "mmdd" digits
        ' or "m/d" text. Example with kisyubi 401 and nen 2024: "3/15" gives 20240315 < 20240401,
        ' so "2025"; "4/1" gives 20240401, which is not less, so "2024"; "1231" gives "2024".
        Dim uNen As String
        Dim uSlash As Integer
        Dim iLen As Integer
        Dim wkTuki, wkhi As String
        Dim iDate As String

        tukihi = common.NCK(tukihi, "0")
        uSlash = InStr(1, tukihi, "/", vbBinaryCompare)


        If uSlash = 0 Then  '年月なし
            ' Without a slash the text is read by Val, so "401" becomes "0401". Text without
            ' leading digits yields 0 and then "0000", which counts as earlier than any kisyubi
            ' above 0.
            iDate = Format(Val(tukihi), "0000")
        Else                 '年月あり
            iLen = Len(tukihi)
            ' With a slash, the part before it is the month, cut to its first two characters and
            ' padded ("4" becomes "04"). The part after it is the day ("5" becomes "05").
            wkTuki = Trim(Microsoft.VisualBasic.Left(tukihi, uSlash - 1))
            If Len(wkTuki) > 2 Then
                wkTuki = Microsoft.VisualBasic.Left(wkTuki, 2)
            End If
            wkTuki = Trim(common.NCK(Format(Val(wkTuki), "00"), "00"))
            wkhi = common.NCK(Trim(Format(Val(Microsoft.VisualBasic.Right(tukihi, iLen - uSlash)), "00")), "00")
            iDate = wkTuki & wkhi
        End If

        iDate = Format(nen, "0000") & iDate

        ' Both numbers start with the same four-digit nen, so the comparison depends only on month
        ' and day; kisyubi 401 is formatted as "0401" to match the width of iDate.
        If CLng(iDate) < CLng(Format(nen, "0000") & Format(kisyubi, "0000")) Then
            uNen = Format(nen + 1, "0000")
        Else
            uNen = Format(nen, "0000")
        End If
        Return uNen

    End Function
    '******************************************************************
    '機能：決算最終日付を求める　　戻値は　yyyymmdd形式
    '
    '関数：Public Function fnApp_KaikeiLastDate(taisyouNen As Integer) As String
    '入力：taisyouNen 対象年度
    '戻値：決算期末日付
    '******************************************************************
    Public Function fnApp_KaikeiLastDate(taisyouNen As Integer) As String
        ' Returns, as yyyymmdd, the day before the next accounting year begins: the start date
        ' taisyouNen/month/day from Kisyunbi, plus one year, minus one day. Example: taisyouNen
        ' 2024 with Kisyunbi "0401" gives 2024/04/01, then 2025/04/01, then "20250331"; with
        ' "0101" it gives "20241231". objKaiinn must be loaded, and CDate throws when Kisyunbi is
        ' not a real date.
        Dim fromDate, toDate As String
        Dim buf As Date
        '決算期末日付算
        fromDate = Format(taisyouNen, "0000") & "/" & Microsoft.VisualBasic.Left(Format(objKaiinn.Kisyunbi, "0000"), 2) & "/" &
                  Microsoft.VisualBasic.Right(Format(objKaiinn.Kisyunbi, "0000"), 2)    '期初日付
        buf = DateAdd(DateInterval.Year, 1, CDate(fromDate))
        buf = DateAdd(DateInterval.Day, -1, buf)            '決算期末日付
        toDate = Format(Year(buf), "0000") & Format(Month(buf), "00") & Format(DateAndTime.Day(buf), "00")

        Return toDate

    End Function
    '***********************************************************************
    '機能　　　　： 税区分マスタから税区分テーブル設定
    '関数名　　　： fnApp_GetZeikubunInfo
    '引数　　　　： tbZeikubunMST
    '戻り値　　　： 0:正常 1:該当なし -1:エラー
    '機能説明　　：
    '備　　考　　：
    '***********************************************************************
    Public Function fnApp_GetZeikubunInfo(ByRef tbZeikubunMST As DataTable) As Integer
        ' Fills tbZeikubunMST with the MST_ZEIKUBUN rows for objKaiinn.KaiinnNo, ordered by
        ' ZEI_KUBUN_CD; KAIINN_SNO is not part of the filter. Returns 0 when there are rows, 1
        ' when there are none, and -1 on exceptions, without a message box. If the query fails
        ' before Fill, tbZeikubunMST is a new empty table rather than Nothing.
        Dim cnDB As New OleDbConnection
        Dim cmdDB As OleDbCommand
        Dim daDB As New OleDbDataAdapter
        Dim ds As New DataSet("税区分マスタ")
        Dim strSQL As String

        tbZeikubunMST = New DataTable


        cnDB.ConnectionString =
                    "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" &
                    Application.StartupPath & "\aoiro6_h.mdb"

        strSQL = "Select KAIINN_NO,KAIINN_ZEIKUBUN,ZEI_KUBUN_CD,ZEI_KUBUN from MST_ZEIKUBUN"

        Dim prms As New List(Of Object)
        strSQL = strSQL & " Where KAIINN_NO=?"
        prms.Add(objKaiinn.KaiinnNo)


        strSQL = strSQL & " order by ZEI_KUBUN_CD"

        Try
            cnDB.Open()
            cmdDB = fnCreateCommand(strSQL, cnDB, prms)
            daDB.SelectCommand = cmdDB

            ds.Clear()
            daDB.Fill(ds, "税区分マスタ")

            tbZeikubunMST = ds.Tables("税区分マスタ")

            If tbZeikubunMST.Rows.Count = 0 Then

                If cnDB.State = ConnectionState.Open Then
                    cnDB.Close()
                End If
                Return 1

            End If

        Catch ex As Exception
            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
            Return -1

        End Try

        cnDB.Close()
        Return 0


    End Function
    '======================================================================
    '機能：開始月・終了月と枝番の入力チェック
    '
    '引数：  開始月・終了月・枝番のテキストボックス
    '戻値：　True  （正しい）
    '　　　　False （不正。メッセージを出し、その欄を選ぶ）
    '======================================================================
    Public Function fnAppChkTukiSNo(ByVal txtTuki As TextBox, ByVal txtTuki2 As TextBox, ByVal txtSNo As TextBox) As Boolean

        ' Checks three TextBoxes in a fixed order and stops at the first failure: start month
        ' empty, end month empty, start month outside 1–12, end month outside 1–12, and SNo blank
        ' after trimming. For the failing box it shows a message, selects its text, focuses it and
        ' returns False. Only when every check passes does it return True. The empty checks come
        ' first so CInt never sees an empty string, but CInt still throws on other non-numeric
        ' text, and that exception is not caught here.
        If txtTuki.Text = "" Then
            MessageBox.Show("開始月が指定されていません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtTuki.SelectAll()
            txtTuki.Focus()
        ElseIf txtTuki2.Text = "" Then
            MessageBox.Show("終了月が指定されていません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtTuki2.SelectAll()
            txtTuki2.Focus()
        ElseIf CInt(txtTuki.Text) < 1 Or CInt(txtTuki.Text) > 12 Then
            MessageBox.Show("開始月の入力が不正です。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtTuki.SelectAll()
            txtTuki.Focus()
        ElseIf CInt(txtTuki2.Text) < 1 Or CInt(txtTuki2.Text) > 12 Then
            MessageBox.Show("終了月の入力が不正です。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtTuki2.SelectAll()
            txtTuki2.Focus()
        ElseIf Trim(txtSNo.Text) = "" Then
            MessageBox.Show("枝番が指定されていません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtSNo.SelectAll()
            txtSNo.Focus()
        Else
            Return True
        End If
        Return False

    End Function
    Public Const constTEKIYOU_CODE As Long = 99999
End Module
