'======================================================================
' 代替：Jet OLE DB プロバイダ（System.Data.OleDb.OleDbTransaction）
'
' Mono.Data.Sqlite のトランザクションへ Commit / Rollback を渡す。
'======================================================================
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbTransaction
        Friend trSqlite As SqliteTransaction

        Friend Sub New(ByVal tran As SqliteTransaction)
            trSqlite = tran
        End Sub

        Public Sub Commit()
            trSqlite.Commit()
        End Sub

        Public Sub Rollback()
            trSqlite.Rollback()
        End Sub
    End Class

End Namespace
