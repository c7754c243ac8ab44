''' <summary>
''' Stand-in for the Microsoft Access (Jet) database provider, which can't be had here.
''' A DbProviderFactory whose connections are ODBC connections to Debian's SQLite3 ODBC driver
''' (Driver=SQLite3;Database=file), whose commands run the program's Access SQL through
''' AccessSqlRewriter, and whose data adapter is a plain DbDataAdapter.
''' </summary>
Public NotInheritable Class SqliteAccessFactory
    Inherits DbProviderFactory

    ''' <summary>The instance that DbProviderFactories hands out.</summary>
    Public Shared ReadOnly Instance As New SqliteAccessFactory

    Public Overrides Function CreateConnection() As DbConnection
        Return New OdbcConnection
    End Function

    Public Overrides Function CreateCommand() As DbCommand
        Return New SqliteAccessCommand
    End Function

    Public Overrides Function CreateDataAdapter() As DbDataAdapter
        Return New SqliteAccessDataAdapter
    End Function

    Public Overrides Function CreateParameter() As DbParameter
        Return New OdbcParameter
    End Function

End Class

''' <summary>
''' Stand-in part: a plain data adapter, filled through SqliteAccessCommand.
''' </summary>
Public NotInheritable Class SqliteAccessDataAdapter
    Inherits DbDataAdapter
End Class
