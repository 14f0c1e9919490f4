' Shared helpers for the whole program: application and Jet connection constants, fallbacks that
' swap zero or empty values for a default, SQL literal quoting, and selecting all text in a text
' box.
Imports System.Data.OleDb
Module common
    ' アプリケーション名
    Public Const DEF_SYSNAME As String = "青色会計ソフトVer6.0"
    Public Const DEF_JETMDB As String = "aoiro6_h.mdb"

    'DBパス
    Public Const CONNECTION_STRING As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source="

    ''' <summary>
    ''' Returns sts when dat compares equal to 0, else dat; a failed comparison such as non-numeric
    ''' text jumps to L0 and returns Nothing.
    ''' </summary>
    Public Function ZCK(ByVal dat As Object,
                        ByVal sts As String) As Object
        On Error GoTo L0
        If dat = 0 Then
            Return sts
        Else
            Return dat
        End If
L0:
        Exit Function
    End Function
    Public Function NCK(ByVal dat As String,
                        ByVal sts As String) As String
        On Error GoTo L0
        If dat = "" Then
            Return sts
        Else
            Return dat
        End If
L0:
        Exit Function
    End Function
    ''' <summary>
    ''' Unlike the String overload, a comparison error here returns sts instead of Nothing.
    ''' </summary>
    Public Function NCK(ByVal dat As Object,
                        ByVal sts As String) As String
        On Error GoTo L0
        If dat = "" Then
            Return sts
        Else
            Return dat
        End If
L0:
        Return sts
    End Function
    Public Function VC2(ByVal dat As String) As String
        On Error GoTo L0
        Dim wSTR As String
        ' Trims and doubles single quotes, so a'b becomes 'a''b'; blank input yields the unquoted
        ' keyword NULL.
        wSTR = Replace(Trim(dat), "'", "''")
        If "'" & Trim(wSTR) & "'" = "''" Then
            Return "NULL"
        Else
            Return "'" & Trim(wSTR) & "'"
        End If
L0:
        Return "NULL"
    End Function

    Public Sub fnInp_SelectText(ByVal wCtrl As TextBox)

        wCtrl.SelectionStart = 0
        wCtrl.SelectionLength = Len(wCtrl.Text)

    End Sub

End Module
