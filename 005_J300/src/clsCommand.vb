''' <summary>
''' 仕訳コマンド（MST_SIWAKE_KEY）の１件。fnSelectSiwakeKey が設定する。
''' コマンドの登録はコマンド登録（JQ00）で行う。
''' </summary>
Public Class clsCommand
    Public コマンド As String           'コマンド（SIWAKE_KEY）
    Public 借方4桁コード As String      'KARI_MKAMOKU_CD
    Public 貸方4桁コード As String      'KASI_MKAMOKU_CD
    Public 税区分コード As Integer      'ZEI_KUBUN_CD
    Public 相手先コード As Long         'AITESAKI_CD
    Public 摘要_伝票 As String          'TEKIYOU_DENPYO
    Public 軽減税率コード As String     'KEIGENZEIRITU_CD
End Class

''' <summary>
''' Each call opens its own connection to the Access file in the program folder and closes it before
''' returning.
''' </summary>
Module SiwakeKey
    '======================================================================
    '機能：仕訳コマンド（MST_SIWAKE_KEY）を読み込み objCmd に設定する
    '
    '引数：command コマンド
    '      objCmd  設定先
    '戻値：0（正常） 1（該当なし） -1（エラー。メッセージはここで表示）
    '======================================================================
    Public Function fnSelectSiwakeKey(ByVal command As String, ByVal objCmd As clsCommand) As Integer
        Dim cnDB As New OleDb.OleDbConnection
        Dim cmdDB As OleDb.OleDbCommand
        Dim drDB As OleDb.OleDbDataReader
        Dim strSQL As String

        cnDB.ConnectionString =
                    "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" &
                    Application.StartupPath & "\aoiro6_h.mdb"

        strSQL = ""
        strSQL = strSQL & "Select "
        strSQL = strSQL & "KARI_MKAMOKU_CD,"
        strSQL = strSQL & "KASI_MKAMOKU_CD,"
        strSQL = strSQL & "ZEI_KUBUN_CD,"
        strSQL = strSQL & "AITESAKI_CD,"
        strSQL = strSQL & "TEKIYOU_DENPYO,"
        strSQL = strSQL & "KEIGENZEIRITU_CD"
        strSQL = strSQL & " From MST_SIWAKE_KEY"
        ' OleDb placeholders are matched by position, not by name. The AddWithValue calls below
        ' must stay in this order: member number, sub number, command.
        strSQL = strSQL & " Where KAIINN_NO = ?"
        strSQL = strSQL & " And KAIINN_SNO = ?"
        strSQL = strSQL & " And SIWAKE_KEY = ?"

        Try
            cnDB.Open()
            cmdDB = New OleDb.OleDbCommand(strSQL, cnDB)
            cmdDB.Parameters.AddWithValue("?", commonApp.objKaiinn.KaiinnNo)
            cmdDB.Parameters.AddWithValue("?", commonApp.objKaiinn.KaiinnSno)
            cmdDB.Parameters.AddWithValue("?", command)
            drDB = cmdDB.ExecuteReader
            ' Only the first matching row is read. When there is none, objCmd is left unchanged
            ' and 1 is returned.
            If Not drDB.Read Then
                cnDB.Close()
                Return 1
            End If

            objCmd.コマンド = command
            ' Stored account codes are normalized to four digits, so a stored 820 becomes "0820"
            ' and a blank stays "".
            objCmd.借方4桁コード = fnCode4(drDB("KARI_MKAMOKU_CD").ToString)
            objCmd.貸方4桁コード = fnCode4(drDB("KASI_MKAMOKU_CD").ToString)
            ' Each numeric column goes through common.NCK with a fallback of "0" before
            ' conversion. Text columns use "" as the fallback.
            objCmd.税区分コード = CInt(common.NCK(drDB("ZEI_KUBUN_CD").ToString, "0"))
            objCmd.相手先コード = CLng(common.NCK(drDB("AITESAKI_CD").ToString, "0"))
            objCmd.摘要_伝票 = common.NCK(drDB("TEKIYOU_DENPYO").ToString, "")
            objCmd.軽減税率コード = common.NCK(drDB("KEIGENZEIRITU_CD").ToString, "")
            cnDB.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
            Return -1
        End Try
        Return 0
    End Function

    '科目コードを４桁の文字列に（空欄は ""）
    Private Function fnCode4(ByVal code As String) As String
        ' A non-numeric code makes CInt throw. In fnSelectSiwakeKey that is caught, and the
        ' function returns -1.
        If Trim(code) = "" Then Return ""
        Return Format(CInt(code), "0000")
    End Function
End Module
