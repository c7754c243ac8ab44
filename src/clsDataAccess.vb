Imports System.Configuration
Imports System.Data.Common

''' <summary>
''' Class to run SQL against the program's database. The provider and the connection string come
''' from the "Lineups" entry of the config file's connectionStrings; |DataDirectory| in it is the
''' program's folder unless the AppDomain's DataDirectory names another. When the database file
''' is missing it is created from Schema.sql in the program's folder.
''' </summary>
Public Class clsDataAccess

    ''' <summary>
    ''' Runs a statement. With a DataSet it fills it and iRowCount is the number of rows read;
    ''' without one iRowCount is the number of rows affected.
    ''' </summary>
    Public Sub ExecSQL(ByVal sSql As String, Optional ByRef iRowCount As Integer = 0, Optional ByRef ds As DataSet = Nothing)
        Try
            Using conn As DbConnection = OpenConnection()
                Using cmd As DbCommand = NewCommand(conn, sSql)
                    If ds Is Nothing Then
                        iRowCount = cmd.ExecuteNonQuery()
                    Else
                        Using da As DbDataAdapter = Factory.CreateDataAdapter()
                            da.SelectCommand = cmd
                            iRowCount = da.Fill(ds)
                        End Using
                    End If
                End Using
            End Using
        Catch ex As Exception
            Throw New Exception("clsDataAccess.ExecSQL->" & ex.Message & " SQL: " & sSql, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs an INSERT; iRowCount is the number of rows it added. When it added any, sNewID is the
    ''' key the database gave the new row (@@IDENTITY, read on the same connection, so another
    ''' user's insert can't take its place); otherwise sNewID keeps its value. Values passed in
    ''' oValues are its parameters, one ? each, in order.
    ''' </summary>
    Public Sub ExecInsertSQL(ByVal sSql As String, ByRef iRowCount As Integer, ByRef sNewID As String, ByVal ParamArray oValues() As Object)
        Try
            Using conn As DbConnection = OpenConnection()
                Using cmd As DbCommand = NewCommand(conn, sSql, oValues)
                    iRowCount = cmd.ExecuteNonQuery()
                End Using
                If iRowCount > 0 Then
                    Using cmd As DbCommand = NewCommand(conn, "SELECT @@IDENTITY")
                        sNewID = CStr(cmd.ExecuteScalar())
                    End Using
                End If
            End Using
        Catch ex As Exception
            Throw New Exception("clsDataAccess.ExecInsertSQL->" & ex.Message & " SQL: " & sSql, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs a query for one value; sValue is its text, "" when it is NULL or no row comes back.
    ''' </summary>
    Public Sub ExecScalarSQL(ByVal sSql As String, ByRef sValue As String)
        Try
            Using conn As DbConnection = OpenConnection()
                Using cmd As DbCommand = NewCommand(conn, sSql)
                    Dim oValue As Object = cmd.ExecuteScalar()
                    If oValue Is Nothing OrElse IsDBNull(oValue) Then
                        sValue = ""
                    Else
                        sValue = CStr(oValue)
                    End If
                End Using
            End Using
        Catch ex As Exception
            Throw New Exception("clsDataAccess.ExecScalarSQL->" & ex.Message & " SQL: " & sSql, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs a statement whose values are passed as parameters, one ? each, in order. Returns the
    ''' number of rows affected.
    ''' </summary>
    Public Function ExecParamSQL(ByVal sSql As String, ByVal ParamArray oValues() As Object) As Integer
        Try
            Using conn As DbConnection = OpenConnection()
                Using cmd As DbCommand = NewCommand(conn, sSql, oValues)
                    Return cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            Throw New Exception("clsDataAccess.ExecParamSQL->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Full path of the database file, from the connection string's Database or Data Source.
    ''' </summary>
    Public ReadOnly Property DatabaseFile() As String
        Get
            Dim csb As New DbConnectionStringBuilder
            csb.ConnectionString = ConnectionString()
            For Each sKey As String In New String() {"Database", "Data Source"}
                If csb.ContainsKey(sKey) Then Return CStr(csb(sKey))
            Next
            Return ""
        End Get
    End Property

    Private ReadOnly Property Factory() As DbProviderFactory
        Get
            Return DbProviderFactories.GetFactory(ConfigurationManager.ConnectionStrings("Lineups").ProviderName)
        End Get
    End Property

    Private Function ConnectionString() As String
        Dim sFolder As String = CStr(AppDomain.CurrentDomain.GetData("DataDirectory"))
        If sFolder = "" Then sFolder = AppDomain.CurrentDomain.BaseDirectory
        sFolder = sFolder.TrimEnd("\"c, "/"c) & IO.Path.DirectorySeparatorChar
        Return ConfigurationManager.ConnectionStrings("Lineups").ConnectionString.Replace("|DataDirectory|", sFolder)
    End Function

    ''' <summary>A command on conn, with oValues as its parameters, one ? each, in order.</summary>
    Private Function NewCommand(ByVal conn As DbConnection, ByVal sSql As String, ByVal ParamArray oValues() As Object) As DbCommand
        Dim cmd As DbCommand = Factory.CreateCommand()
        cmd.Connection = conn
        cmd.CommandText = sSql
        For Each oValue As Object In oValues
            Dim prm As DbParameter = cmd.CreateParameter()
            prm.Value = oValue
            cmd.Parameters.Add(prm)
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Opens a connection, creating the database from Schema.sql first when its file is missing.
    ''' </summary>
    Private Function OpenConnection() As DbConnection
        Dim bNew As Boolean = Not IO.File.Exists(DatabaseFile)
        Dim conn As DbConnection = Factory.CreateConnection()
        conn.ConnectionString = ConnectionString()
        conn.Open()
        If bNew Then
            Dim sSchema As String = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Schema.sql"))
            For Each sStatement As String In sSchema.Split(";"c)
                If sStatement.Trim() <> "" Then
                    Using cmd As DbCommand = NewCommand(conn, sStatement)
                        cmd.ExecuteNonQuery()
                    End Using
                End If
            Next
        End If
        Return conn
    End Function

End Class
