'======================================================================
' 代替：Jet OLE DB プロバイダ（System.Data.OleDb.OleDbDataReader）
'
' Mono.Data.Sqlite のデータリーダーへそのまま渡す。帳票のデータソースにも
' なるため DbDataReader（IDataReader）として使える。NULL は DBNull で返る。
'======================================================================
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbDataReader
        Inherits Global.System.Data.Common.DbDataReader

        Private drSqlite As SqliteDataReader

        Friend Sub New(ByVal dr As SqliteDataReader)
            drSqlite = dr
        End Sub

        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return drSqlite(name)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return drSqlite(ordinal)
            End Get
        End Property

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return drSqlite.Depth
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return drSqlite.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return drSqlite.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return drSqlite.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return drSqlite.RecordsAffected
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            Return drSqlite.Read()
        End Function

        Public Overrides Function NextResult() As Boolean
            Return drSqlite.NextResult()
        End Function

        Public Overrides Sub Close()
            drSqlite.Close()
        End Sub

        Public Overrides Function GetSchemaTable() As DataTable
            Return drSqlite.GetSchemaTable()
        End Function

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return drSqlite.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Return drSqlite.GetOrdinal(name)
        End Function

        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            ' Type names come from the SQLite column declarations, unlike the real
            ' OleDbDataReader, which gives OLE DB type names such as DBTYPE_I4.
            Return drSqlite.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Return drSqlite.GetFieldType(ordinal)
        End Function

        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Return drSqlite.GetValue(ordinal)
        End Function

        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Return drSqlite.GetValues(values)
        End Function

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return drSqlite.IsDBNull(ordinal)
        End Function

        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return drSqlite.GetBoolean(ordinal)
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return drSqlite.GetByte(ordinal)
        End Function

        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return drSqlite.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return drSqlite.GetChar(ordinal)
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return drSqlite.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
            Return drSqlite.GetDateTime(ordinal)
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return drSqlite.GetDecimal(ordinal)
        End Function

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return drSqlite.GetDouble(ordinal)
        End Function

        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return drSqlite.GetFloat(ordinal)
        End Function

        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return drSqlite.GetGuid(ordinal)
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return drSqlite.GetInt16(ordinal)
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return drSqlite.GetInt32(ordinal)
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return drSqlite.GetInt64(ordinal)
        End Function

        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return drSqlite.GetString(ordinal)
        End Function

        Public Overrides Function GetEnumerator() As Collections.IEnumerator
            Return drSqlite.GetEnumerator()
        End Function
    End Class

End Namespace
