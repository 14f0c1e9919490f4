'======================================================================
' 代替：Jet OLE DB プロバイダ（System.Data.OleDb.OleDbConnection）
'
' Mono の System.Data.OleDb は動かず、Jet も無いため、同じ名前のクラスで
' Mono.Data.Sqlite（SQLite）へ処理を渡す。各プログラムにリンクして使う。
' 接続文字列は Data Source だけを読む。パスはそのまま、\ は / と読む。
' ファイルが無い時は、同じフォルダの aoiro6_h.sql から作成する。
'======================================================================
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Public ConnectionString As String
        Friend cnSqlite As SqliteConnection
        Friend lstCommand As New List(Of SqliteCommand)     'Close で破棄する（残すと SQLite の接続が閉じない）

        Public ReadOnly Property State As ConnectionState
            Get
                If cnSqlite Is Nothing Then
                    Return ConnectionState.Closed
                End If
                Return cnSqlite.State
            End Get
        End Property

        Public Sub Open()
            Dim strPath As String = ""
            Dim strSchema As String = Nothing
            Dim cmdSqlite As SqliteCommand

            ' Calling Open again on an open connection is not refused here: a new SqliteConnection
            ' replaces the old one, whereas OleDbConnection.Open throws InvalidOperationException.
            For Each strItem As String In ConnectionString.Split(";"c)
                If strItem.Trim.StartsWith("Data Source=", StringComparison.OrdinalIgnoreCase) Then
                    strPath = strItem.Substring(strItem.IndexOf("=") + 1).Trim.Replace("\", "/")
                End If
            Next

            'ＤＢが無い時は、スキーマ（aoiro6_h.sql）から作成する
            If Not IO.File.Exists(strPath) Then
                strSchema = IO.File.ReadAllText(IO.Path.Combine(IO.Path.GetDirectoryName(strPath), "aoiro6_h.sql"))
            End If

            '読込中に別の接続が書込むため WAL、ロック待ちは30秒
            cnSqlite = New SqliteConnection("Data Source=" & strPath & ";Journal Mode=WAL")
            cnSqlite.Open()
            cmdSqlite = New SqliteCommand("PRAGMA busy_timeout=30000", cnSqlite)
            cmdSqlite.ExecuteNonQuery()
            cmdSqlite.Dispose()

            If strSchema IsNot Nothing Then
                cmdSqlite = New SqliteCommand(strSchema, cnSqlite)
                cmdSqlite.ExecuteNonQuery()
                cmdSqlite.Dispose()
            End If
        End Sub

        Public Sub Close()
            If cnSqlite IsNot Nothing Then
                For Each cmdSqlite As SqliteCommand In lstCommand
                    cmdSqlite.Dispose()
                Next
                lstCommand.Clear()
                cnSqlite.Close()
            End If
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            Return New OleDbTransaction(cnSqlite.BeginTransaction(), Me)
        End Function
    End Class

End Namespace
