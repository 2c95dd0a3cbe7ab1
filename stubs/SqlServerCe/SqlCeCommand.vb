' Stand-in for SQL Server Compact (System.Data.SqlServerCe): commands, parameters and readers, run by
' a SQLite command (Mono.Data.Sqlite). See SqlCeConnection.vb.

Namespace System.Data.SqlServerCe

    Public Class SqlCeCommand
        Inherits DbCommand

        Friend ReadOnly Inner As New SqliteCommand
        Private _connection As SqlCeConnection
        Private _transaction As SqlCeTransaction
        Private ReadOnly _parameters As New SqlCeParameterCollection

        Public Overrides Property CommandText() As String
            Get
                Return Inner.CommandText
            End Get
            Set(ByVal value As String)
                Inner.CommandText = value
            End Set
        End Property

        Public Overrides Property CommandTimeout() As Integer
            Get
                Return Inner.CommandTimeout
            End Get
            Set(ByVal value As Integer)
                Inner.CommandTimeout = value
            End Set
        End Property

        Public Overrides Property CommandType() As CommandType
            Get
                Return Inner.CommandType
            End Get
            Set(ByVal value As CommandType)
                Inner.CommandType = value
            End Set
        End Property

        Public Overrides Property UpdatedRowSource() As UpdateRowSource
            Get
                Return Inner.UpdatedRowSource
            End Get
            Set(ByVal value As UpdateRowSource)
                Inner.UpdatedRowSource = value
            End Set
        End Property

        Public Overrides Property DesignTimeVisible() As Boolean

        Public Shadows Property Connection() As SqlCeConnection
            Get
                Return _connection
            End Get
            Set(ByVal value As SqlCeConnection)
                _connection = value
                Inner.Connection = If(value Is Nothing, Nothing, value.Inner)
            End Set
        End Property

        Protected Overrides Property DbConnection() As DbConnection
            Get
                Return Connection
            End Get
            Set(ByVal value As DbConnection)
                Connection = DirectCast(value, SqlCeConnection)
            End Set
        End Property

        Public Shadows Property Transaction() As SqlCeTransaction
            Get
                Return _transaction
            End Get
            Set(ByVal value As SqlCeTransaction)
                _transaction = value
                ' A committed or rolled back transaction, which SQLite has let go of, is handed on as none.
                Inner.Transaction = If(value Is Nothing OrElse value.Inner.Connection Is Nothing, Nothing, value.Inner)
            End Set
        End Property

        Protected Overrides Property DbTransaction() As DbTransaction
            Get
                Return Transaction
            End Get
            Set(ByVal value As DbTransaction)
                Transaction = DirectCast(value, SqlCeTransaction)
            End Set
        End Property

        ''' <summary>The parameters a caller adds; they are handed to SQLite when the command runs.</summary>
        Public Shadows ReadOnly Property Parameters() As SqlCeParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        ''' <summary>The parameters the data adapter and the command builder work with.</summary>
        Protected Overrides ReadOnly Property DbParameterCollection() As DbParameterCollection
            Get
                ' Unlike SQL Server Compact, where Parameters and this property are one
                ' collection, this stub keeps two. The adapter and the command builder fill the
                ' SQLite list directly, and Parameters is copied into it only when the command
                ' runs, and only if Parameters is not empty.
                Return Inner.Parameters
            End Get
        End Property

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return Inner.CreateParameter()
        End Function

        Private Sub HandOnParameters()
            If _parameters.Count = 0 Then Return
            Inner.Parameters.Clear()
            For Each parameter As SqlCeParameter In _parameters
                ' Only the name and value are copied. The DbType and Size set on a SqlCeParameter
                ' are dropped, whereas SQL Server Compact binds with them.
                Inner.Parameters.AddWithValue(parameter.ParameterName, parameter.Value)
            Next
        End Sub

        Public Shadows Function ExecuteReader() As SqlCeDataReader
            Return New SqlCeDataReader(ExecuteDbDataReader(CommandBehavior.Default))
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            HandOnParameters()
            Return Inner.ExecuteReader(behavior)
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            HandOnParameters()
            Return Inner.ExecuteNonQuery()
        End Function

        Public Overrides Function ExecuteScalar() As Object
            HandOnParameters()
            Return Inner.ExecuteScalar()
        End Function

        Public Overrides Sub Prepare()
            Inner.Prepare()
        End Sub

        Public Overrides Sub Cancel()
            Inner.Cancel()
        End Sub
    End Class

    Public Class SqlCeParameter
        Inherits DbParameter

        Public Sub New()
        End Sub

        Public Sub New(ByVal parameterName As String, ByVal value As Object)
            Me.ParameterName = parameterName
            Me.Value = value
        End Sub

        Public Overrides Property DbType() As DbType
        Public Overrides Property Direction() As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable() As Boolean
        Public Overrides Property ParameterName() As String
        Public Overrides Property Size() As Integer
        Public Overrides Property SourceColumn() As String
        Public Overrides Property SourceColumnNullMapping() As Boolean
        Public Overrides Property Value() As Object

        Public Overrides Sub ResetDbType()
            DbType = DbType.String
        End Sub
    End Class

    Public Class SqlCeParameterCollection
        Inherits List(Of SqlCeParameter)
    End Class

    ''' <summary>
    ''' This reader offers only Read and Close and is not a DbDataReader, whereas the real
    ''' SqlCeDataReader derives from DbDataReader and gives field values.
    ''' </summary>
    Public Class SqlCeDataReader
        Private ReadOnly Inner As DbDataReader

        Friend Sub New(ByVal inner As DbDataReader)
            Me.Inner = inner
        End Sub

        Public Function Read() As Boolean
            Return Inner.Read()
        End Function

        Public Sub Close()
            Inner.Close()
        End Sub
    End Class

End Namespace
