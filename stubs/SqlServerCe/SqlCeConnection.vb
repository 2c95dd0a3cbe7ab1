' Stand-in for SQL Server Compact (System.Data.SqlServerCe), whose engine is Windows-only native code.
' It hands the work on to SQLite through Mono.Data.Sqlite: the file named by Data Source in the
' connection string becomes the SQLite file. Only the members that TordeVio calls are here; the
' SQL Compact keys Password, Encrypt, Max Database Size, Temp Path and Async Mode are not used.

Namespace System.Data.SqlServerCe

    Public Class SqlCeConnection
        Inherits DbConnection

        Friend ReadOnly Inner As New SqliteConnection
        Private _connectionString As String = String.Empty

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString() As String
            Get
                Return _connectionString
            End Get
            Set(ByVal value As String)
                _connectionString = value
                Dim settings As New DbConnectionStringBuilder With {.ConnectionString = value}
                Inner.ConnectionString = "Data Source=" & CStr(settings("Data Source"))
            End Set
        End Property

        Public Overrides ReadOnly Property Database() As String
            Get
                Return Inner.Database
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource() As String
            Get
                Return Inner.DataSource
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion() As String
            Get
                Return Inner.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State() As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Inner.ChangeDatabase(databaseName)
        End Sub

        Public Overrides Sub Open()
            Inner.Open()
        End Sub

        Public Overrides Sub Close()
            Inner.Close()
        End Sub

        Public Shadows Function BeginTransaction() As SqlCeTransaction
            Return DirectCast(BeginDbTransaction(IsolationLevel.Unspecified), SqlCeTransaction)
        End Function

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            ' With no level given, SQLite's own default level is used rather than the
            ' ReadCommitted that SQL Server Compact starts a transaction with.
            If isolationLevel = IsolationLevel.Unspecified Then Return New SqlCeTransaction(Me, Inner.BeginTransaction())
            Return New SqlCeTransaction(Me, Inner.BeginTransaction(isolationLevel))
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New SqlCeCommand With {.Connection = Me}
        End Function
    End Class

    Public Class SqlCeTransaction
        Inherits DbTransaction

        Friend ReadOnly Inner As SqliteTransaction
        Private ReadOnly _connection As SqlCeConnection

        Friend Sub New(ByVal connection As SqlCeConnection, ByVal inner As SqliteTransaction)
            _connection = connection
            Me.Inner = inner
        End Sub

        Protected Overrides ReadOnly Property DbConnection() As DbConnection
            Get
                Return _connection
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel() As IsolationLevel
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

End Namespace
