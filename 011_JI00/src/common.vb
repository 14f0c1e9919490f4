' Shared helpers that substitute a default for zero or empty values, turn text into SQL string
' literals, and select a text box's contents, alongside constants for a Jet database file and its
' OLE DB connection prefix.
Option Explicit On

Module common
    '環境定数
    Public Const DEF_SYSNAME As String = "青色会計ソフトVer6.0"
    Public Const DEF_JETMDB As String = "aoiro6_h.mdb"
    Public Const CONNECTION_STRING As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source="

    Public Function ZCK(ByVal dat As Object, ByVal sts As String) As Object

        On Error GoTo ErrorHandle

        ' A value that cannot be compared with zero, such as non-numeric text, raises an error,
        ' and the handler returns the default too.
        If dat = 0 Then
            Return sts
        End If

        Return dat


ErrorHandle:
        Return sts
    End Function
    '空チェック関数
    Public Function NCK(ByVal dat As String, ByVal sts As String) As String

        On Error GoTo ErrorHandle

        If dat = "" Then
            Return sts
        End If

        Return dat


ErrorHandle:
        Return sts
    End Function

    Public Function NCK(ByVal dat As Object, ByVal sts As String) As String

        On Error GoTo ErrorHandle

        ' DBNull makes CStr fail, so it also yields the default.
        If CStr(dat) = "" Then
            Return sts
        End If

        Return CStr(dat)


ErrorHandle:
        Return sts
    End Function
    'データベースの ' 付加 SQL文用
    Public Function VC2(ByVal dat As String) As String

        On Error GoTo ErrorHandle

        ' Empty or whitespace-only input becomes NULL.
        If "'" & Trim(dat) & "'" = "''" Then
            Return "NULL"
        End If

        ' Example: " O'Neil " becomes 'O''Neil'.
        Return "'" & Replace(Trim(dat), "'", "''") & "'"
ErrorHandle:
        Return "NULL"
    End Function
    'テキストボックス内の文字列を選択状態にする
    Public Sub fnInp_SelectText(ByVal wCtrl As System.Windows.Forms.TextBox)
        wCtrl.SelectionStart = 0                        'カーソル位置（左端）
        ' Len counts every character, so the whole text is selected.
        wCtrl.SelectionLength = Len(wCtrl.Text)         '総文字列
    End Sub

End Module
