''' <summary>
''' Holds the application-wide constants, including a Jet OLE DB connection prefix, and small
''' helpers that swap a fallback in for zero or empty values, turn text into an SQL literal, and
''' select all of a text box's text. ZCK, NCK and VC2 use On Error so that a failed conversion
''' returns the fallback instead of raising.
''' </summary>
Module common
    '===========================================================
    'プログラム名称：共用
    '機能：共通変数の定義
    '===========================================================
    '-----------------------------------------------------------
    ' 定数定義
    '-----------------------------------------------------------
    Public Const DEF_SYSNAME As String = "青色会計ソフトVer6.0"
    Public Const DEF_JETMDB As String = "aoiro6_h.mdb"
    ''' <summary>
    ''' The prefix ends with "Data Source=", so a database path must be appended before it can be
    ''' used to connect.
    ''' </summary>
    Public Const CONNECTION_STRING As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source="

    '　====================================
    '   関  数   名：ZCK
    '   機      能：ゼロチェック（引数が０なら指定された文字を返し、０以外なら引数をそのまま返す）
    '       dat ：引数
    '       sts ：文字
    '  　===================================
    Public Function ZCK(ByVal dat As Object, ByVal sts As String) As Object
        On Error GoTo ZCK_err
        ' Any value that converts to zero, such as "0.00", returns sts. Input CSng cannot convert,
        ' such as "abc", jumps to ZCK_err and also returns sts. A nonzero value such as "12" is
        ' returned as the original object, not as a Single.
        If CSng(dat) = 0 Then
            ZCK = sts
            Exit Function
        End If
        ZCK = dat
        Exit Function
        'エラー時の処理
ZCK_err:
        ZCK = sts
    End Function
    '　==============================================
    '   関  数   名：NCK
    '   機      能：NULLもしくは""のチェック（引数が""なら指定された文字を返し、それ以外なら引数をそのまま返す）
    '       dat ：引数
    '       sts ：文字
    '  　=============================================
    Public Function NCK(ByVal dat As String, ByVal sts As String) As String
        On Error GoTo NCK_err
        If dat = "" Then
            NCK = sts
            Exit Function
        End If
        NCK = dat
        Exit Function
        'エラー時の処理
NCK_err:
        NCK = sts
    End Function

    Public Function NCK(ByVal dat As Object, ByVal sts As String) As String
        On Error GoTo NCK_err
        ' A DBNull value makes CStr throw, so the error handler returns sts for it.
        If CStr(dat) = "" Then
            NCK = sts
            Exit Function
        End If
        NCK = CStr(dat)
        Exit Function
        'エラー時の処理
NCK_err:
        NCK = sts
    End Function
    '　=====================================
    '   関  数   名：VC2
    '   機      能：文字列をシングルクォーテーションで囲ってSQL文に入れる
    '       dat ：引数
    '  　====================================
    Public Function VC2(ByVal dat As String) As String
        On Error GoTo VC2_err
        ' Only a trimmed-empty string, whether blank or whitespace only, becomes the unquoted SQL
        ' keyword NULL.
        If "'" & Trim(dat) & "'" = "''" Then
            VC2 = "NULL"
            Exit Function
        Else
            ' Doubling embedded quotes keeps the literal intact: " it's " becomes 'it''s'.
            VC2 = "'" & Replace(Trim(dat), "'", "''") & "'"
        End If
        Exit Function
        'エラー時の処理
VC2_err:
        VC2 = "NULL"
    End Function

    '========================================================================================
    'プログラム名：fnInp_SelectText
    '機能：テキストが選択されていない状態の時に呼ばれる。
    '          テキストを全選択状態にする。
    '引数：[i]wCtrl:呼び出し元テキストボックスコントロール
    '戻値：なし
    Public Sub fnInp_SelectText(ByVal wCtrl As System.Windows.Forms.TextBox)
        '----- カーソル位置を文字列の先頭に移動
        wCtrl.SelectionStart = 0
        '----- 文字列長を取得して選択範囲に指定（全選択状態になる）
        wCtrl.SelectionLength = Len(wCtrl.Text)
    End Sub
End Module
