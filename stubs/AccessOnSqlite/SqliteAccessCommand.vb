''' <summary>
''' Stand-in part of the Access (Jet) provider: a command that hands the Access SQL, rewritten by
''' AccessSqlRewriter where SQLite differs, to an ODBC command on the SQLite3 driver.
''' </summary>
Public NotInheritable Class SqliteAccessCommand
    Inherits DbCommand

    Private ReadOnly cmdOdbc As New OdbcCommand

    Public Overrides Property CommandText As String

    Public Overrides Property CommandTimeout As Integer
        Get
            Return cmdOdbc.CommandTimeout
        End Get
        Set(value As Integer)
            cmdOdbc.CommandTimeout = value
        End Set
    End Property

    Public Overrides Property CommandType As CommandType
        Get
            Return cmdOdbc.CommandType
        End Get
        Set(value As CommandType)
            cmdOdbc.CommandType = value
        End Set
    End Property

    Public Overrides Property DesignTimeVisible As Boolean

    Public Overrides Property UpdatedRowSource As UpdateRowSource
        Get
            Return cmdOdbc.UpdatedRowSource
        End Get
        Set(value As UpdateRowSource)
            cmdOdbc.UpdatedRowSource = value
        End Set
    End Property

    Protected Overrides Property DbConnection As DbConnection
        Get
            Return cmdOdbc.Connection
        End Get
        Set(value As DbConnection)
            cmdOdbc.Connection = CType(value, OdbcConnection)
        End Set
    End Property

    Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
        Get
            Return cmdOdbc.Parameters
        End Get
    End Property

    Protected Overrides Property DbTransaction As DbTransaction
        Get
            Return cmdOdbc.Transaction
        End Get
        Set(value As DbTransaction)
            cmdOdbc.Transaction = CType(value, OdbcTransaction)
        End Set
    End Property

    Public Overrides Sub Cancel()
        cmdOdbc.Cancel()
    End Sub

    ''' <summary>
    ''' Prepare reaches the ODBC command before Execute has given it the rewritten CommandText, so
    ''' it prepares whatever text that command last ran, unlike OleDbCommand, which prepares its
    ''' current CommandText.
    ''' </summary>
    Public Overrides Sub Prepare()
        cmdOdbc.Prepare()
    End Sub

    Public Overrides Function ExecuteNonQuery() As Integer
        cmdOdbc.CommandText = AccessSqlRewriter.Rewrite(CommandText)
        Return cmdOdbc.ExecuteNonQuery()
    End Function

    Public Overrides Function ExecuteScalar() As Object
        cmdOdbc.CommandText = AccessSqlRewriter.Rewrite(CommandText)
        Return cmdOdbc.ExecuteScalar()
    End Function

    Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
        cmdOdbc.CommandText = AccessSqlRewriter.Rewrite(CommandText)
        Return cmdOdbc.ExecuteReader(behavior)
    End Function

    Protected Overrides Function CreateDbParameter() As DbParameter
        Return cmdOdbc.CreateParameter()
    End Function

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then cmdOdbc.Dispose()
        MyBase.Dispose(disposing)
    End Sub

End Class
