'======================================================================
' 代替：Jet OLE DB プロバイダ（System.Data.OleDb.OleDbDataAdapter）
'
' SelectCommand の結果を Mono.Data.Sqlite のアダプタで DataSet に読み込む。
'======================================================================
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbDataAdapter
        Public SelectCommand As OleDbCommand

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            ' Unlike OleDbDataAdapter, Fill does not open a connection that was never opened,
            ' because its SQLite connection is still Nothing.
            Dim daSqlite As New SqliteDataAdapter(SelectCommand.fnCreateSqliteCommand())
            Return daSqlite.Fill(dataSet, srcTable)
        End Function
    End Class

End Namespace
