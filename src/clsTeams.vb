''' <summary>
''' Loads, adds and updates rows of the Teams table through SQL text built from this object's own
''' fields. Callers set Team_ID and then call GetTeamForID to fill the other fields. For inserts
''' they set the name, description and sort order, and they can use GetNextSortNumber to find the
''' next free sort value. The value -1 in Team_ID marks an object with no team chosen, and the
''' methods that need an ID refuse to run while it is set.
''' </summary>
Public Class clsTeams
    Dim db As New clsDataAccess
    Dim util As New clsUtilityLib

    Dim iTeamID As Integer
    Dim sTeamName, sTeamDescription As String
    Dim iSortOrder As Integer

    Public Sub New()
        Try
            ' -1 means no team has been chosen; GetTeamForID and UpdateTeam throw while it is
            ' still set.
            iTeamID = -1
        Catch ex As Exception
            Throw New Exception("clsTeams.New->" & ex.Message, ex)
        End Try
    End Sub

    Public Function GetTeams() As DataTable
        Try
            Dim dt As DataTable
            Dim ds As New DataSet
            Dim iRowCount As Integer
            Dim sSql As String

            ' Rows come back in Sort_Order order, but Sort_Order itself is not among the returned
            ' columns.
            sSql = "SELECT Team_ID, Team_Name, Team_Description FROM Teams ORDER BY Sort_Order ASC"
            db.ExecSQL(sSql, iRowCount, ds)
            dt = ds.Tables(0)
            Return dt
        Catch ex As Exception
            Throw New Exception("clsTeams.GetTeams->" & ex.Message, ex)
        End Try
    End Function

    Public Sub GetTeamForID()
        Try
            Dim ds As New DataSet
            Dim iRowCount As Integer
            Dim sSql As String

            If iTeamID = -1 Then Throw New Exception("Programming Error! No Team ID passed in to this method.")

            sSql = "SELECT Team_ID, Team_Name, Team_Description, Sort_Order FROM Teams WHERE Team_ID = " & iTeamID
            db.ExecSQL(sSql, iRowCount, ds)

            ' When no row matches, the fields keep whatever values they held before, so an unknown
            ' ID gives no error.
            If iRowCount > 0 Then
                iTeamID = util.DsIntField(ds.Tables(0), 0, "Team_ID", 0)
                sTeamName = util.DsStrField(ds.Tables(0), 0, "Team_Name", False, Nothing)
                sTeamDescription = util.DsStrField(ds.Tables(0), 0, "Team_Description", False, Nothing)
                iSortOrder = util.DsIntField(ds.Tables(0), 0, "Sort_Order", 0)
            End If

        Catch ex As Exception
            Throw New Exception("clsTeams.GetTeamForID->" & ex.Message, ex)
        End Try
    End Sub

    Public Sub AddTeam()
        Try
            Dim sSql As String
            Dim iRows As Integer

            ' The name is the only value checked; the description and sort order are stored as
            ' they are.
            If sTeamName = "" Then Throw New Exception("Programming Error! Team Name not passed in to method.")

            ' The text values go through util.AddApostrophe before they are placed inside quotes
            ' in the SQL text.
            sSql = "INSERT INTO Teams (Team_Name, Team_Description, Sort_Order) VALUES ('" & util.AddApostrophe(sTeamName) & "', '" & util.AddApostrophe(sTeamDescription) & "', " & iSortOrder & ")"
            db.ExecSQL(sSql, iRows, Nothing)

        Catch ex As Exception
            Throw New Exception("clsTeams.AddTeam->" & ex.Message, ex)
        End Try
    End Sub

    Public Sub UpdateTeam()
        Try
            Dim sSql As String
            Dim iRows As Integer

            If iTeamID = -1 Then Throw New Exception("Programming Error! Team ID not passed in to the method.")

            sSql = "UPDATE Teams SET Team_Name = '" & util.AddApostrophe(sTeamName) & "', Team_Description = '" & util.AddApostrophe(sTeamDescription) & "', Sort_Order = " & iSortOrder & " WHERE Team_ID = " & iTeamID
            db.ExecSQL(sSql, iRows, Nothing)

        Catch ex As Exception
            Throw New Exception("clsTeams.UpdateTeam->" & ex.Message, ex)
        End Try
    End Sub

    Public Function GetNextSortNumber() As Integer
        Try
            Dim sSql, sVal As String
            Dim iVal As Integer

            sVal = ""
            iVal = 1
            sSql = "SELECT MAX(Sort_Order) FROM Teams"
            db.ExecScalarSQL(sSql, sVal)
            ' When the scalar comes back empty, iVal stays 1; a current maximum of 4 gives 5.
            If sVal <> "" Then
                iVal = CDbl(sVal) + 1
            End If
            Return iVal
        Catch ex As Exception
            Throw New Exception("clsTeams.GetNextSortNumber->" & ex.Message, ex)
        End Try
    End Function

    Public Property Team_ID() As Integer
        Get
            Return iTeamID
        End Get
        Set(ByVal Value As Integer)
            iTeamID = Value
        End Set
    End Property

    Public Property Team_Name() As String
        Get
            Return sTeamName
        End Get
        Set(ByVal Value As String)
            sTeamName = Value
        End Set
    End Property

    Public Property Team_Description() As String
        Get
            Return sTeamDescription
        End Get
        Set(ByVal Value As String)
            sTeamDescription = Value
        End Set
    End Property

    Public Property Sort_Order() As Integer
        Get
            Return iSortOrder
        End Get
        Set(ByVal Value As Integer)
            iSortOrder = Value
        End Set
    End Property

End Class
