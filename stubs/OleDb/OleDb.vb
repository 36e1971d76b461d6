' Stands in for the System.Data.OleDb classes that BradaRen and ReportDesign use (the framework's
' own throw NotImplementedException on Mono, and neither Jet nor SQL Server can be had). Compiled
' into each program as source, so these win over the framework's classes of the same names; the
' work is done by the OleDbEngine library (stubs/OleDb/Engine) over a SQLite file.
Imports OleDbEngine

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly Engine As New JetConnection()

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Engine.ConnectionString = connectionString
        End Sub

        Public Property ConnectionString() As String
            Get
                Return Engine.ConnectionString
            End Get
            Set(ByVal value As String)
                Engine.ConnectionString = value
            End Set
        End Property

        Public ReadOnly Property State() As ConnectionState
            Get
                Return Engine.State
            End Get
        End Property

        Public Sub Open()
            Engine.Open()
        End Sub

        Public Sub Close()
            Engine.Close()
        End Sub

        ''' <summary>
        ''' The isolation level is ignored in this stub, unlike System.Data.OleDb, which passes it
        ''' to the provider.
        ''' </summary>
        Public Function BeginTransaction(ByVal isolationLevel As IsolationLevel) As OleDbTransaction
            Return New OleDbTransaction(Engine.BeginTransaction())
        End Function

        ''' <summary>
        ''' Here the schema Guid is ignored and only restrictions(3) is read, so a Nothing or
        ''' shorter array throws; System.Data.OleDb accepts null restrictions and returns the rowset
        ''' the Guid names.
        ''' </summary>
        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
            Return Engine.GetTables(CStr(restrictions(3)))
        End Function
    End Class

    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
    End Class

    Public Class OleDbTransaction
        Private ReadOnly Engine As JetTransaction

        Friend Sub New(ByVal engine As JetTransaction)
            Me.Engine = engine
        End Sub

        Public Sub Commit()
            Engine.Commit()
        End Sub

        Public Sub Rollback()
            Engine.Rollback()
        End Sub
    End Class

    ''' <summary>Parameters in the order of the ? marks; their names are not used.</summary>
    Public Class OleDbParameterCollection
        Friend ReadOnly Values As New List(Of Object)

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Values.Add(value)
        End Sub

        Public Sub Clear()
            Values.Clear()
        End Sub
    End Class

    Public Class OleDbCommand
        Public Property CommandText() As String = ""
        Public Property CommandType() As CommandType = CommandType.Text
        Public Property Connection() As OleDbConnection
        ''' <summary>
        ''' This stub never reads Transaction, whereas System.Data.OleDb throws when it is unset
        ''' during a pending transaction.
        ''' </summary>
        Public Property Transaction() As OleDbTransaction
        Public ReadOnly Property Parameters() As New OleDbParameterCollection

        Private Function Engine(ByVal method As String) As JetConnection
            If Connection Is Nothing Then
                Throw New InvalidOperationException(method & ": Connection property has not been initialized.")
            End If
            Return Connection.Engine
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Engine("ExecuteReader").ExecuteReader(CommandText, Parameters.Values))
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Engine("ExecuteNonQuery").ExecuteNonQuery(CommandText, Parameters.Values)
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly Engine As JetReader

        Friend Sub New(ByVal engine As JetReader)
            Me.Engine = engine
        End Sub

        Public Function Read() As Boolean
            Return Engine.Read()
        End Function

        Public ReadOnly Property HasRows() As Boolean
            Get
                Return Engine.HasRows
            End Get
        End Property

        ''' <summary>The value of a column by name (also reader!Name) or by position.</summary>
        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return Engine.GetValue(Engine.GetOrdinal(name))
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return Engine.GetValue(ordinal)
            End Get
        End Property

        Public Sub Close()
            Engine.Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand() As OleDbCommand

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand With {.CommandText = selectCommandText, .Connection = selectConnection}
        End Sub

        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Return Fill(dataSet, "Table")
        End Function

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return SelectCommand.Connection.Engine.Fill(SelectCommand.CommandText, SelectCommand.Parameters.Values, dataSet, srcTable)
        End Function
    End Class

End Namespace
