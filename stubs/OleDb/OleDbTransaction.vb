'======================================================================
' 代替：Jet OLE DB プロバイダ（System.Data.OleDb.OleDbTransaction）
'
' Mono.Data.Sqlite のトランザクションへ Commit / Rollback を渡す。終わったトランザクションの Connection は Nothing。
'======================================================================
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Unlike the real class, this one does not derive from DbTransaction, so it has no Dispose and
    ''' no IsolationLevel.
    ''' </summary>
    Public Class OleDbTransaction
        Friend trSqlite As SqliteTransaction

        Private cnOwner As OleDbConnection

        Friend Sub New(ByVal tran As SqliteTransaction, ByVal cn As OleDbConnection)
            trSqlite = tran
            cnOwner = cn
        End Sub

        Public ReadOnly Property Connection As OleDbConnection
            Get
                Return cnOwner
            End Get
        End Property

        Public Sub Commit()
            trSqlite.Commit()
            cnOwner = Nothing
        End Sub

        Public Sub Rollback()
            trSqlite.Rollback()
            cnOwner = Nothing
        End Sub
    End Class

End Namespace
