Option Strict Off
Option Explicit On

Module common

    '----------------------------------
    '   定数設定
    '----------------------------------
    Public Const DEF_SYSNAME As String = "青色会計ソフトVer6.0"             'システム名
    Public Const DEF_JETMDB As String = "aoiro6_h.mdb"                      '送信ファイル（データベース）

    ''' <summary>
    ''' The database file path is appended after Data Source=.
    ''' </summary>
    Public Const CONNECTION_STRING As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source="
    ''<summary>
    ''空白・零チェック   零＝Null 
    ''</summary>
    ''<param name="dat">評価対象</param>
    ''<param name="sts">空白時変換値</param>
    ''<returns></returns>
    Function ZCK(ByVal dat As Object, ByVal sts As String)

        On Error GoTo ZCK_END

        ' Late-bound comparison: a value that cannot be compared with 0 raises an error and jumps
        ' to ZCK_END, so it also yields sts.
        If dat = 0 Then ZCK = sts : Exit Function

        ZCK = dat : Exit Function
ZCK_END:
        ZCK = sts

    End Function
    ''<summary>
    ''空白・Null チェック
    ''</summary>
    ''<param name="dat">評価対象</param>
    ''<param name="sts">Null時変換値</param>
    ''<returns>評価値</returns>
    Function NCK(ByVal dat As String, ByVal sts As String) As String

        On Error GoTo NCK_END

        If dat = "" Then NCK = sts : Exit Function

        NCK = dat : Exit Function
NCK_END:
        NCK = sts

    End Function
    ''<summary>
    ''空白・Null チェック
    ''</summary>
    ''<param name="dat">評価対象</param>
    ''<param name="sts">Null時変換値</param>
    ''<returns>評価値</returns>
    Function NCK(ByVal dat As Object, ByVal sts As String) As String

        On Error GoTo NCK_END

        ' A value that cannot be compared with text raises an error and returns sts via NCK_END.
        If dat = "" Then NCK = sts : Exit Function

        NCK = dat : Exit Function
NCK_END:
        NCK = sts

    End Function
    ''<summary>
    ''SQL文用文字加工
    ''</summary>
    ''<param name="dat">変換対象</param>
    ''<returns>変換後値</returns>
    Public Function VC2(ByVal dat As String) As String

        On Error GoTo VC2_END

        Dim DBC As String

        ' Trimmed blank input gives unquoted NULL, so the column gets a database NULL rather than
        ' an empty string.
        DBC = "'" & Trim(dat) & "'"

        If DBC = "''" Then VC2 = "NULL" : Exit Function

        ' Embedded single quotes are doubled, e.g. O'Neil becomes 'O''Neil'.
        VC2 = "'" & Replace(Trim(dat), "'", "''") & "'"

        Exit Function
VC2_END:
        VC2 = "NULL" : Exit Function

    End Function
    ''<summary>
    ''テキストボックス 文字列選択
    ''</summary>
    ''<param name="wCtrl">コントロール名称</param>
    ''<remarks></remarks>
    Public Sub fnInp_SelectText(wCtrl As System.Windows.Forms.TextBox)

        wCtrl.SelectionStart = 0
        wCtrl.SelectionLength = Len(wCtrl.Text)

    End Sub

End Module
