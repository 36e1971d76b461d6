' Stands in for the two OLE DB providers behind System.Data.OleDb that the programs use: the Jet 4.0
' provider (an Access .mdb file) and the SQL Server provider (sqloledb), neither of which runs
' here. The database is a SQLite file reached through Mono.Data.Sqlite. The OleDb-named classes the
' programs call (../OleDb.vb, ../OleDb.cs) are thin shells over this library; the SQL dialect is
' translated in Dialect.vb.
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace OleDbEngine

    ''' <summary>An error reported by the database, as OleDbException reports it.</summary>
    Public Class JetException
        Inherits DbException
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    ''' <summary>
    ''' One open SQLite file, shared by every open connection to it, as the connections of one
    ''' program share one Jet session: work done through one is seen by the others, and a reader
    ''' left open on one doesn't lock out the writes of another.
    ''' </summary>
    Friend Class SharedDatabase
        Private Shared ReadOnly Opened As New Dictionary(Of String, SharedDatabase)
        Friend ReadOnly File As String
        Friend ReadOnly Sqlite As SqliteConnection
        Friend Transaction As SqliteTransaction
        Friend DateColumns As HashSet(Of String)
        Private Users As Integer

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(MonthFunction))
            SqliteFunction.RegisterFunction(GetType(YearFunction))
        End Sub

        Private Sub New(ByVal file As String)
            Me.File = file
            Sqlite = New SqliteConnection("Data Source=" & file & ";FailIfMissing=True")
            Sqlite.Open()
        End Sub

        Friend Shared Function Acquire(ByVal file As String) As SharedDatabase
            Dim db As SharedDatabase = Nothing
            If Not Opened.TryGetValue(file, db) Then
                db = New SharedDatabase(file)
                Opened(file) = db
            End If
            db.Users += 1
            Return db
        End Function

        Friend Sub Release()
            Users -= 1
            If Users > 0 Then Return
            Opened.Remove(File)
            Sqlite.Dispose()
        End Sub
    End Class

    ''' <summary>A connection: its connection string, provider and state (OleDbConnection).</summary>
    Public Class JetConnection
        Private Const JetProvider As String = "microsoft.jet.oledb.4.0"
        Private Const SqlProvider As String = "sqloledb"
        Private mConnectionString As String = ""
        Private mProvider As String = ""
        Private mSource As String = ""
        Private mCatalog As String = ""
        Friend Database As SharedDatabase
        Friend Transaction As JetTransaction
        Private ReadOnly Readers As New List(Of JetReader)

        Public Property ConnectionString() As String
            Get
                Return mConnectionString
            End Get
            Set(ByVal value As String)
                If Database IsNot Nothing Then
                    Throw New InvalidOperationException("Not allowed to change the 'ConnectionString' property. The connection's current state is open.")
                End If
                Dim parts As New DbConnectionStringBuilder()
                parts.ConnectionString = If(value, "")
                If parts.Count > 0 AndAlso Not parts.ContainsKey("Provider") Then
                    Throw New ArgumentException("An OLE DB Provider was not specified in the ConnectionString.  An example would be, 'Provider=SQLOLEDB;'.")
                End If
                mProvider = Part(parts, "Provider").ToLowerInvariant()
                mSource = Part(parts, "Data Source")
                mCatalog = Part(parts, "Initial Catalog")
                mConnectionString = If(value, "")
            End Set
        End Property

        Private Shared Function Part(ByVal parts As DbConnectionStringBuilder, ByVal key As String) As String
            Dim value As Object = Nothing
            If parts.TryGetValue(key, value) Then Return CStr(value).Trim()
            Return ""
        End Function

        Public ReadOnly Property State() As ConnectionState
            Get
                Return If(Database Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        ''' <summary>True when the connection is a SQL Server one (sqloledb).</summary>
        Friend ReadOnly Property IsSqlServer() As Boolean
            Get
                Return mProvider.StartsWith(SqlProvider)
            End Get
        End Property

        Public Sub Open()
            If Database IsNot Nothing Then
                Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            End If
            If mConnectionString.Length = 0 Then
                Throw New InvalidOperationException("The ConnectionString property has not been initialized.")
            End If
            Dim file As String
            If mProvider = JetProvider Then
                ' Jet opens the file it is given, and fails when there is none.
                file = mSource.Trim(""""c)
                If Path.DirectorySeparatorChar = "/"c Then file = file.Replace("\"c, "/"c)
                If file.Length = 0 OrElse Not IO.File.Exists(file) Then
                    Throw New JetException("Could not find file '" & mSource & "'.")
                End If
                file = Path.GetFullPath(file)
            ElseIf IsSqlServer Then
                ' The server is this machine, whatever name or address is given; a database is the
                ' file <Initial Catalog>.mdb in the program's folder. The login is not checked.
                file = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, mCatalog & ".mdb")
                If mCatalog.Length = 0 OrElse Not IO.File.Exists(file) Then
                    Throw New JetException("Cannot open database """ & mCatalog & """ requested by the login. The login failed.")
                End If
            Else
                Throw New InvalidOperationException("The '" & mProvider & "' provider is not registered on the local machine.")
            End If
            Database = SharedDatabase.Acquire(file)
        End Sub

        ''' <summary>Closes the connection's readers and rolls back its open transaction.</summary>
        Public Sub Close()
            If Database Is Nothing Then Return
            For Each reader As JetReader In Readers.ToArray()
                reader.Close()
            Next
            If Transaction IsNot Nothing Then Transaction.Rollback()
            Database.Release()
            Database = Nothing
        End Sub

        Public Function BeginTransaction() As JetTransaction
            RequireOpen("BeginTransaction")
            If Database.Transaction IsNot Nothing Then
                Throw New InvalidOperationException("OleDbConnection does not support parallel transactions.")
            End If
            Database.Transaction = Database.Sqlite.BeginTransaction()
            Transaction = New JetTransaction(Me)
            Return Transaction
        End Function

        Private Sub RequireOpen(ByVal method As String)
            If Database Is Nothing Then
                Throw New InvalidOperationException(method & " requires an open and available Connection. The connection's current state is Closed.")
            End If
        End Sub

        Public Function ExecuteReader(ByVal sql As String, ByVal values As IList(Of Object)) As JetReader
            RequireOpen("ExecuteReader")
            Dim reader As New JetReader(Me, Dialect.Prepare(Me, sql, values))
            Readers.Add(reader)
            Return reader
        End Function

        Friend Sub Forget(ByVal reader As JetReader)
            Readers.Remove(reader)
        End Sub

        Public Function ExecuteNonQuery(ByVal sql As String, ByVal values As IList(Of Object)) As Integer
            RequireOpen("ExecuteNonQuery")
            Using command As SqliteCommand = Dialect.Prepare(Me, sql, values)
                Dim count As Integer = command.ExecuteNonQuery()
                If Dialect.ChangesSchema(sql) Then Database.DateColumns = Nothing
                Return count
            End Using
        End Function

        ''' <summary>
        ''' Fills a table of the DataSet from a query, opening and closing the connection itself
        ''' when it is closed (OleDbDataAdapter.Fill). Columns are typed by the declared types, also
        ''' when no row comes back.
        ''' </summary>
        Public Function Fill(ByVal sql As String, ByVal values As IList(Of Object), ByVal data As DataSet, ByVal tableName As String) As Integer
            Dim opened As Boolean = Database Is Nothing
            If opened Then Open()
            Try
                Using command As SqliteCommand = Dialect.Prepare(Me, sql, values)
                    Using adapter As New SqliteDataAdapter(command)
                        Dim added As Boolean = Not data.Tables.Contains(tableName)
                        Dim count As Integer = adapter.Fill(data, tableName)
                        If added AndAlso HoldsFractions(command, data, tableName) Then count = adapter.Fill(data, tableName)
                        Return count
                    End Using
                End Using
            Finally
                If opened Then Close()
            End Try
        End Function

        ''' <summary>
        ''' A Sum or another expression has no declared type, so its column takes the type of the
        ''' first row: a whole first value (800) makes it Int64 and rounds the fractions of the later
        ''' rows, which Jet keeps. Such a column that holds a fraction is made Double in an empty copy
        ''' of the table, to be filled again; True when that happened.
        ''' </summary>
        Private Shared Function HoldsFractions(ByVal command As SqliteCommand, ByVal data As DataSet, ByVal tableName As String) As Boolean
            Dim table As DataTable = data.Tables(tableName)
            Dim whole As Boolean = False
            For Each column As DataColumn In table.Columns
                whole = whole OrElse column.DataType Is GetType(Long)
            Next
            If Not whole Then Return False
            Dim columns As New List(Of Integer)
            Using reader As SqliteDataReader = command.ExecuteReader()
                While reader.Read()
                    For i As Integer = 0 To reader.FieldCount - 1
                        If reader.GetDataTypeName(i).Length = 0 AndAlso TypeOf reader.GetValue(i) Is Double AndAlso
                           table.Columns(i).DataType Is GetType(Long) AndAlso Not columns.Contains(i) Then columns.Add(i)
                    Next
                End While
            End Using
            If columns.Count = 0 Then Return False
            Dim fresh As DataTable = table.Clone()
            For Each i As Integer In columns
                fresh.Columns(i).DataType = GetType(Double)
            Next
            data.Tables.Remove(table)
            data.Tables.Add(fresh)
            Return True
        End Function

        ''' <summary>
        ''' The tables or the views of the database ("TABLE" or "VIEW"), with the columns TABLE_NAME
        ''' and TABLE_TYPE, as GetOleDbSchemaTable(OleDbSchemaGuid.Tables, ...) gives them.
        ''' </summary>
        Public Function GetTables(ByVal tableType As String) As DataTable
            RequireOpen("GetOleDbSchemaTable")
            Dim data As New DataSet()
            Fill(Dialect.TablesQuery(tableType), New List(Of Object)(), data, "Tables")
            Return data.Tables("Tables")
        End Function
    End Class

    ''' <summary>A transaction of a connection (OleDbTransaction).</summary>
    Public Class JetTransaction
        Private mConnection As JetConnection

        Friend Sub New(ByVal connection As JetConnection)
            mConnection = connection
        End Sub

        Public Sub Commit()
            Finish().Commit()
        End Sub

        Public Sub Rollback()
            Finish().Rollback()
        End Sub

        Private Function Finish() As SqliteTransaction
            If mConnection Is Nothing Then
                Throw New InvalidOperationException("This OleDbTransaction has completed; it is no longer usable.")
            End If
            Dim transaction As SqliteTransaction = mConnection.Database.Transaction
            mConnection.Database.Transaction = Nothing
            mConnection.Transaction = Nothing
            mConnection = Nothing
            Return transaction
        End Function
    End Class

    ''' <summary>The rows of a query (OleDbDataReader); values come typed by the declared types.</summary>
    Public Class JetReader
        Private ReadOnly mConnection As JetConnection
        Private ReadOnly mCommand As SqliteCommand
        Private ReadOnly mReader As SqliteDataReader
        Private ReadOnly mHasRows As Boolean
        Private mOnRow As Boolean

        Friend Sub New(ByVal connection As JetConnection, ByVal command As SqliteCommand)
            mConnection = connection
            mCommand = command
            Try
                mReader = command.ExecuteReader()
                mHasRows = mReader.HasRows
            Catch
                command.Dispose()
                Throw
            End Try
        End Sub

        Public Function Read() As Boolean
            mOnRow = mReader.Read()
            Return mOnRow
        End Function

        ''' <summary>Whether the query gave any row, also once they have all been read.</summary>
        Public ReadOnly Property HasRows() As Boolean
            Get
                Return mHasRows
            End Get
        End Property

        Public Function GetValue(ByVal ordinal As Integer) As Object
            If Not mOnRow Then Throw New InvalidOperationException("No data exists for the row/column.")
            Return mReader.GetValue(ordinal)
        End Function

        Public Function GetOrdinal(ByVal name As String) As Integer
            Return mReader.GetOrdinal(name)
        End Function

        Public Sub Close()
            If mReader.IsClosed Then Return
            mReader.Close()
            mCommand.Dispose()
            mConnection.Forget(Me)
        End Sub
    End Class

End Namespace
