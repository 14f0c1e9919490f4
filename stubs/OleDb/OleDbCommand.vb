'======================================================================
' 代替：Jet OLE DB プロバイダ（System.Data.OleDb.OleDbCommand、OleDbParameterCollection）
'
' ＳＱＬ文は書かれたまま SQLite へ渡す。? のパラメータは名前を使わず、
' 追加した順に位置で結び付ける（Jet と同じ）。
'======================================================================
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbCommand
        Public Transaction As OleDbTransaction
        Public Parameters As New OleDbParameterCollection
        Private strSQL As String
        Private cnDB As OleDbConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            strSQL = cmdText
            cnDB = connection
        End Sub

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(fnCreateSqliteCommand().ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return fnCreateSqliteCommand().ExecuteNonQuery()
        End Function

        '----- 実行直前に SQLite のコマンドを作る -----
        Friend Function fnCreateSqliteCommand() As SqliteCommand
            Dim cmdSqlite As New SqliteCommand(strSQL, cnDB.cnSqlite)
            cnDB.lstCommand.Add(cmdSqlite)
            If Transaction IsNot Nothing Then
                cmdSqlite.Transaction = Transaction.trSqlite
            End If
            For Each prm As Object In Parameters.lstValue
                Dim prmSqlite As New SqliteParameter         '名前なし＝位置で結び付く
                prmSqlite.Value = prm
                cmdSqlite.Parameters.Add(prmSqlite)
            Next
            Return cmdSqlite
        End Function
    End Class

    Public Class OleDbParameterCollection
        Friend lstValue As New List(Of Object)

        '名前は使わない（Jet と同じく ? の順番で結び付く）
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            ' Nothing is returned here, whereas OleDbParameterCollection.AddWithValue returns the
            ' new OleDbParameter; the value is only appended, with no type or size.
            lstValue.Add(value)
        End Sub
    End Class

End Namespace
