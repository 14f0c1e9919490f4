''' <summary>
''' Shared helpers and constants used across the program. The constants give a system name, a
''' database file name and an OLE DB connection string prefix. ZCK and NCK return a fallback value
''' when the input is zero or empty, or when the comparison itself fails. VC2 turns text into an SQL
''' literal, and fnInp_SelectText highlights a text box's whole contents.
''' </summary>
Module common
    Public Const DEF_SYSNAME As String = "青色会計ソフトVer6.0"
    Public Const DEF_JETMDB As String = "aoiro6_h.mdb"
    ''' <summary>
    ''' The prefix ends at "Data Source=", so a database path must be appended before a connection
    ''' is opened.
    ''' </summary>
    Public Const CONNECTION_STRING As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source="

    '================================================================================
    'END_ZEROのFUNCTIONポインタに登録されるdef関数1
    '================================================================================
    Public Function ZCK(ByVal dat As Object, ByVal sts As String) As Object

        'エラートラップ設定
        On Error GoTo L0

        ' Any input that can't be compared with 0, such as non-numeric text, raises an error and
        ' jumps to L0, which also returns sts.
        If dat = 0 Then
            ZCK = sts
        Else
            ZCK = dat
        End If

        On Error GoTo 0
        Exit Function
L0:
        ZCK = sts
    End Function

    '================================================================================
    'END_NULLのFUNCTIONポインタに登録されるdef関数1
    '================================================================================
    Public Function NCK(ByVal dat As String, ByVal sts As String) As String

        'エラートラップ設定
        On Error GoTo L0

        ' In VB, Nothing compares equal to "", so a null string also yields sts.
        If dat = "" Then
            NCK = sts
        Else
            NCK = dat
        End If

        On Error GoTo 0
        Exit Function
L0:
        NCK = sts
    End Function

    '================================================================================
    'END_NULLのFUNCTIONポインタに登録されるdef関数1
    '================================================================================
    Public Function NCK(ByVal dat As Object, ByVal sts As String) As String

        'エラートラップ設定
        On Error GoTo L0

        ' Late-bound comparison: a value that can't be compared with text throws and lands at L0,
        ' returning sts.
        If dat = "" Then
            NCK = sts
        Else
            NCK = dat
        End If

        On Error GoTo 0
        Exit Function
L0:
        NCK = sts
    End Function

    '================================================================================
    'VC2 SQL""2重化
    '================================================================================
    Public Function VC2(ByVal dat As String) As String

        'エラートラップ設定
        On Error GoTo L0
        Dim csh As String
        csh = "'" & Trim(dat) & "'"
        ' Whitespace-only input leaves csh as two quotes and gives NULL; for example, O'Neil
        ' becomes 'O''Neil'.
        If csh = "''" Then
            VC2 = "NULL"
        Else
            VC2 = "'" & Replace(Trim(dat), "'", "''") & "'"
        End If

        On Error GoTo 0
        Exit Function
L0:
        VC2 = "NULL"
    End Function

    Public Sub fnInp_SelectText(ByVal wCtrl As TextBox)

        '全て選択

        wCtrl.SelectionStart = 0
        ' Starting at 0 with the full text length selects everything.
        wCtrl.SelectionLength = Len(wCtrl.Text)


    End Sub
End Module
