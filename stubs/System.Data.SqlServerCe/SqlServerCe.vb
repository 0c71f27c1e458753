' Stand-in for SQL Server Compact (System.Data.SqlServerCe), which can't be had here: only the members
' the program calls, handing the work on to SQLite through Mono.Data.Sqlite.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Enum RepairOption
        DeleteCorruptedRows
        RecoverCorruptedRows
    End Enum

    Public Class SqlCeConnection
        Inherits DbConnection
        Friend ReadOnly Inner As New SqliteConnection()
        Private _connectionString As String = ""

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ' "Data Source" names the file, with backslashes as folder separators and |DataDirectory| as the
        ' program's folder; the SQL CE options Password, Persist Security Info and Max Database Size have
        ' no SQLite meaning.
        Friend Shared Function FileOf(ByVal connectionString As String) As String
            For Each part As String In connectionString.Split(";"c)
                Dim pair() As String = part.Split(New Char() {"="c}, 2)
                If pair.Length = 2 AndAlso pair(0).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then
                    Dim folder As Object = If(AppDomain.CurrentDomain.GetData("DataDirectory"), AppDomain.CurrentDomain.BaseDirectory)
                    Return pair(1).Trim().Replace("|DataDirectory|", folder.ToString()).Replace("\"c, IO.Path.DirectorySeparatorChar)
                End If
            Next
            Return ""
        End Function

        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(ByVal value As String)
                _connectionString = value
                Inner.ConnectionString = "Data Source=" & FileOf(value) & ";FailIfMissing=True"
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return FileOf(_connectionString)
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                ' This reports the SQLite engine's version, not a SQL Server Compact version as
                ' the real class does.
                Return Inner.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Public Overrides Sub Open()
            Inner.Open()
        End Sub

        Public Overrides Sub Close()
            Inner.Close()
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            ' The requested isolation level is ignored and SQLite's default transaction is begun,
            ' unlike SQL CE, which applies the level given.
            Return New SqlCeTransaction(Me, Inner.BeginTransaction())
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New SqlCeCommand("", Me)
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class SqlCeTransaction
        Inherits DbTransaction
        Private ReadOnly _connection As SqlCeConnection
        Friend ReadOnly Inner As SqliteTransaction

        Friend Sub New(ByVal connection As SqlCeConnection, ByVal inner As SqliteTransaction)
            _connection = connection
            Me.Inner = inner
        End Sub

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return Inner.IsolationLevel
            End Get
        End Property

        Public Overrides Sub Commit()
            Inner.Commit()
        End Sub

        Public Overrides Sub Rollback()
            Inner.Rollback()
        End Sub
    End Class

    Public Class SqlCeParameter
        Inherits DbParameter
        Private _sqlDbType As SqlDbType = SqlDbType.NVarChar

        Public Sub New()
        End Sub

        Public Sub New(ByVal parameterName As String, ByVal dbType As SqlDbType, ByVal size As Integer, ByVal sourceColumn As String)
            Me.ParameterName = parameterName
            Me.SqlDbType = dbType
            Me.Size = size
            Me.SourceColumn = sourceColumn
        End Sub

        Public Sub New(ByVal parameterName As String, ByVal dbType As SqlDbType, ByVal size As Integer, ByVal direction As ParameterDirection, ByVal isNullable As Boolean, ByVal precision As Byte, ByVal scale As Byte, ByVal sourceColumn As String, ByVal sourceVersion As DataRowVersion, ByVal value As Object)
            ' Precision and scale are dropped here, whereas the real class keeps them on the
            ' parameter.
            Me.New(parameterName, dbType, size, sourceColumn)
            Me.Direction = direction
            Me.IsNullable = isNullable
            Me.SourceVersion = sourceVersion
            Me.Value = value
        End Sub

        Public Property SqlDbType As SqlDbType
            Get
                Return _sqlDbType
            End Get
            Set(ByVal value As SqlDbType)
                ' Only this field changes and DbType keeps its own value, while in the real class
                ' setting SqlDbType also sets the matching DbType.
                _sqlDbType = value
            End Set
        End Property

        Public Overrides Property DbType As DbType = DbType.String
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String = ""
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = ""
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value As Object

        Public Overrides Sub ResetDbType()
            DbType = DbType.String
        End Sub
    End Class

    Public Class SqlCeParameterCollection
        Inherits DbParameterCollection
        Private ReadOnly _items As New List(Of SqlCeParameter)

        Public Overloads Function Add(ByVal value As SqlCeParameter) As SqlCeParameter
            _items.Add(value)
            Return value
        End Function

        Public Overloads Overrides Function Add(ByVal value As Object) As Integer
            _items.Add(CType(value, SqlCeParameter))
            Return _items.Count - 1
        End Function

        Default Public Overloads Property Item(ByVal index As Integer) As SqlCeParameter
            Get
                Return _items(index)
            End Get
            Set(ByVal value As SqlCeParameter)
                _items(index) = value
            End Set
        End Property

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return _items
            End Get
        End Property

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each value As Object In values
                Add(value)
            Next
        End Sub

        Public Overrides Sub Clear()
            _items.Clear()
        End Sub

        Public Overloads Overrides Function Contains(ByVal value As Object) As Boolean
            Return _items.Contains(TryCast(value, SqlCeParameter))
        End Function

        Public Overloads Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            CType(_items, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return _items.GetEnumerator()
        End Function

        Protected Overloads Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return _items(index)
        End Function

        Protected Overloads Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return _items(IndexOf(parameterName))
        End Function

        Public Overloads Overrides Function IndexOf(ByVal value As Object) As Integer
            Return _items.IndexOf(TryCast(value, SqlCeParameter))
        End Function

        Public Overloads Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return _items.FindIndex(Function(p) p.ParameterName = parameterName)
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            _items.Insert(index, CType(value, SqlCeParameter))
        End Sub

        Public Overrides Sub Remove(ByVal value As Object)
            _items.Remove(CType(value, SqlCeParameter))
        End Sub

        Public Overloads Overrides Sub RemoveAt(ByVal index As Integer)
            _items.RemoveAt(index)
        End Sub

        Public Overloads Overrides Sub RemoveAt(ByVal parameterName As String)
            _items.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overloads Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            _items(index) = CType(value, SqlCeParameter)
        End Sub

        Protected Overloads Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            _items(IndexOf(parameterName)) = CType(value, SqlCeParameter)
        End Sub
    End Class

    Public Class SqlCeCommand
        Inherits DbCommand
        Private ReadOnly _parameters As New SqlCeParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(ByVal commandText As String)
            Me.CommandText = commandText
        End Sub

        Public Sub New(ByVal commandText As String, ByVal connection As SqlCeConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        Public Overrides Property CommandText As String = ""
        Public Overrides Property CommandTimeout As Integer
        ''' <summary>
        ''' CommandType is stored but never read, because ToSqlite always runs CommandText as SQL.
        ''' As a result TableDirect, which in SQL CE names a table to open, is not honoured.
        ''' </summary>
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.None
        Public Shadows Property Connection As SqlCeConnection
        Public Shadows Property Transaction As SqlCeTransaction

        Public Shadows ReadOnly Property Parameters As SqlCeParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return Connection
            End Get
            Set(ByVal value As DbConnection)
                Connection = CType(value, SqlCeConnection)
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return Transaction
            End Get
            Set(ByVal value As DbTransaction)
                Transaction = CType(value, SqlCeTransaction)
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        ' Parameters bind by name; one that the statement does not name is left out. The server
        ' hands on SQL that ends in a NUL character.
        Private Function ToSqlite() As SqliteCommand
            Dim text As String = CommandText.TrimEnd(ChrW(0))
            Dim command As New SqliteCommand(text, Connection.Inner)
            If Transaction IsNot Nothing Then command.Transaction = Transaction.Inner
            For Each p As SqlCeParameter In _parameters
                If Regex.IsMatch(text, Regex.Escape(p.ParameterName) & "(?!\w)") Then
                    ' Only the name and value go to SQLite; SqlDbType, DbType and Size are not
                    ' passed on. The value's own .NET type therefore decides how it is stored,
                    ' where SQL CE would convert it to the declared type.
                    command.Parameters.Add(New SqliteParameter(p.ParameterName, If(p.Value, DBNull.Value)))
                End If
            Next
            Return command
        End Function

        ' Rows changed for INSERT, UPDATE and DELETE; -1 for any other statement, as SQL CE gives.
        Public Overrides Function ExecuteNonQuery() As Integer
            Using command As SqliteCommand = ToSqlite()
                Dim changed As Integer = command.ExecuteNonQuery()
                If Regex.IsMatch(command.CommandText, "^\s*(INSERT|UPDATE|DELETE)\b", RegexOptions.IgnoreCase) Then Return changed
                Return -1
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using command As SqliteCommand = ToSqlite()
                Return command.ExecuteScalar()
            End Using
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return ToSqlite().ExecuteReader(behavior)
        End Function

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New SqlCeParameter()
        End Function

        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub
    End Class

    Public Class SqlCeDataAdapter
        Inherits DbDataAdapter

        Public Shadows Property SelectCommand As SqlCeCommand
            Get
                Return CType(MyBase.SelectCommand, SqlCeCommand)
            End Get
            Set(ByVal value As SqlCeCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        Public Shadows Property InsertCommand As SqlCeCommand
            Get
                Return CType(MyBase.InsertCommand, SqlCeCommand)
            End Get
            Set(ByVal value As SqlCeCommand)
                MyBase.InsertCommand = value
            End Set
        End Property

        Public Shadows Property UpdateCommand As SqlCeCommand
            Get
                Return CType(MyBase.UpdateCommand, SqlCeCommand)
            End Get
            Set(ByVal value As SqlCeCommand)
                MyBase.UpdateCommand = value
            End Set
        End Property

        Public Shadows Property DeleteCommand As SqlCeCommand
            Get
                Return CType(MyBase.DeleteCommand, SqlCeCommand)
            End Get
            Set(ByVal value As SqlCeCommand)
                MyBase.DeleteCommand = value
            End Set
        End Property
    End Class

    ' Compact writes the file anew (VACUUM); Repair rebuilds it from its schema and the rows that can
    ' still be read; Verify runs SQLite's integrity check.
    Public Class SqlCeEngine
        Implements IDisposable
        Private ReadOnly _connectionString As String

        Public Sub New(ByVal connectionString As String)
            _connectionString = connectionString
        End Sub

        ' Each call opens and closes its own connection, so there is nothing to release.
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Private Function Run(ByVal sql As String) As Object
            Using connection As New SqlCeConnection(_connectionString)
                connection.Open()
                Using command As New SqliteCommand(sql, connection.Inner)
                    Return command.ExecuteScalar()
                End Using
            End Using
        End Function

        Public Sub Compact(ByVal destConnectionString As String)
            ' The destination is ignored and the file is compacted in place, whereas SQL CE writes
            ' the compacted copy to the destination given.
            Run("VACUUM")
        End Sub

        Public Function Verify() As Boolean
            Try
                Return "ok".Equals(Run("PRAGMA integrity_check"))
            Catch ex As SqliteException
                Return False
            End Try
        End Function

        Public Sub Repair(ByVal destConnectionString As String, ByVal options As RepairOption)
            ' Both arguments are ignored, and the database is always rebuilt in its own file,
            ' keeping every readable row. SQL CE instead writes the repaired copy to the
            ' destination and lets the option choose between deleting and recovering damaged rows.
            Rebuild(SqlCeConnection.FileOf(_connectionString))
        End Sub

        ' The schema is made anew in a new file and its tables given every row that can be read: a sound
        ' table (SQLite's check of that table) by a whole copy, a damaged one row by row up to its last
        ' ID (its sqlite_sequence entry); then the new file takes the old one's place.
        Private Shared Sub Rebuild(ByVal file As String)
            Dim rebuilt As String = file & ".repair"
            IO.File.Delete(rebuilt)
            Dim schema As New DataTable
            Using source As New SqliteConnection("Data Source=" & file & ";FailIfMissing=True")
                source.Open()
                Using adapter As New SqliteDataAdapter("SELECT type, name, sql FROM sqlite_master WHERE sql IS NOT NULL AND name NOT LIKE 'sqlite_%'", source)
                    adapter.Fill(schema)
                End Using
                Using target As New SqliteConnection("Data Source=" & rebuilt)
                    target.Open()
                    For Each item As DataRow In schema.Select("type = 'table'").Concat(schema.Select("type <> 'table'"))
                        Call New SqliteCommand(CStr(item("sql")), target).ExecuteNonQuery()
                    Next
                End Using
                Dim attach As New SqliteCommand("ATTACH DATABASE @file AS rebuilt", source)
                attach.Parameters.Add(New SqliteParameter("@file", rebuilt))
                attach.ExecuteNonQuery()
                For Each table As DataRow In schema.Select("type = 'table'")
                    Dim name As String = "[" & CStr(table("name")).Replace("]", "]]") & "]"
                    Dim sound As Boolean = False
                    Try
                        sound = "ok".Equals(New SqliteCommand("PRAGMA main.integrity_check('" & CStr(table("name")).Replace("'", "''") & "')", source).ExecuteScalar())
                    Catch ex As SqliteException
                    End Try
                    If sound Then
                        Call New SqliteCommand("INSERT INTO rebuilt." & name & " SELECT * FROM main." & name, source).ExecuteNonQuery()
                    Else
                        ' A scan gives the rows before the damaged cell (each as its own INSERT, with its values
                        ' quoted by SQLite), a look-up by ID those it can still reach after it; rows that a scan
                        ' makes of damaged bytes have IDs outside 1 to the table's last one, and are left out.
                        Dim last As Long = Long.MaxValue
                        Try
                            Dim command As New SqliteCommand("SELECT seq FROM main.sqlite_sequence WHERE name = @name", source)
                            command.Parameters.Add(New SqliteParameter("@name", table("name")))
                            last = Convert.ToInt64(command.ExecuteScalar())
                        Catch damaged As SqliteException
                        End Try
                        Dim columns As New List(Of String)
                        Using reader As SqliteDataReader = New SqliteCommand("PRAGMA main.table_info(" & name & ")", source).ExecuteReader()
                            While reader.Read()
                                columns.Add("quote([" & reader.GetString(1).Replace("]", "]]") & "])")
                            End While
                        End Using
                        Dim scanned As Long = 0
                        Try
                            Using reader As SqliteDataReader = New SqliteCommand("SELECT rowid, 'INSERT OR IGNORE INTO rebuilt." & name.Replace("'", "''") & " VALUES (' || " & String.Join(" || ',' || ", columns) & " || ')' FROM main." & name, source).ExecuteReader()
                                While reader.Read()
                                    If reader.GetInt64(0) >= 1 AndAlso reader.GetInt64(0) <= last Then
                                        scanned = Math.Max(scanned, reader.GetInt64(0))
                                        Call New SqliteCommand(reader.GetString(1), source).ExecuteNonQuery()
                                    End If
                                End While
                            End Using
                        Catch damaged As SqliteException
                        End Try
                        Dim copy As New SqliteCommand("INSERT OR IGNORE INTO rebuilt." & name & " SELECT * FROM main." & name & " WHERE rowid = @id", source)
                        Dim id As SqliteParameter = copy.Parameters.Add("@id", DbType.Int64)
                        For row As Long = 1 To If(last = Long.MaxValue, scanned, last)
                            id.Value = row
                            Try
                                copy.ExecuteNonQuery()
                            Catch damaged As SqliteException
                            End Try
                        Next
                    End If
                Next
                Try
                    Call New SqliteCommand("DELETE FROM rebuilt.sqlite_sequence; INSERT INTO rebuilt.sqlite_sequence SELECT * FROM main.sqlite_sequence", source).ExecuteNonQuery()
                Catch ex As SqliteException
                End Try
                Call New SqliteCommand("DETACH DATABASE rebuilt", source).ExecuteNonQuery()
            End Using
            IO.File.Copy(rebuilt, file, True)
            IO.File.Delete(rebuilt)
        End Sub
    End Class

End Namespace
