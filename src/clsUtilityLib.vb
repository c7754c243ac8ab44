''' <summary>
''' Class to hold general helpers: reading DataTable fields, building SQL values and moving grid rows
''' </summary>
Public Class clsUtilityLib

    ''' <summary>
    ''' Returns the text of a field, or oDefault ("" when not given) when the field is DBNull.
    ''' Dates come back as yyyy-MM-dd.
    ''' </summary>
    Public Function DsStrField(ByVal dtbl As DataTable, ByVal iRow As Integer, ByVal sField As String, Optional ByVal bX As Boolean = False, Optional ByVal oDefault As Object = Nothing) As String
        Try
            Dim oValue As Object = dtbl.Rows(iRow)(sField)
            If IsDBNull(oValue) Then
                If oDefault Is Nothing Then Return ""
                Return CStr(oDefault)
            End If
            If TypeOf oValue Is Date Then Return FormatDate(CDate(oValue))
            Return CStr(oValue)
        Catch ex As Exception
            Throw New Exception("clsUtilityLib.DsStrField->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns a field as an Integer, or iDefault when the field is DBNull.
    ''' </summary>
    Public Function DsIntField(ByVal dtbl As DataTable, ByVal iRow As Integer, ByVal sField As String, Optional ByVal iDefault As Integer = 0) As Integer
        Try
            Dim oValue As Object = dtbl.Rows(iRow)(sField)
            If IsDBNull(oValue) Then Return iDefault
            Return CInt(oValue)
        Catch ex As Exception
            Throw New Exception("clsUtilityLib.DsIntField->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns sFalse for "0" and sTrue for any other number.
    ''' </summary>
    Public Function BoolToString(ByVal sValue As String, ByVal sTrue As String, ByVal sFalse As String) As String
        Try
            If CDbl(sValue) = 0 Then Return sFalse
            Return sTrue
        Catch ex As Exception
            Throw New Exception("clsUtilityLib.BoolToString->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns "True" or "False" for use in SQL.
    ''' </summary>
    Public Function BoolValue(ByVal bValue As Boolean) As String
        If bValue Then Return "True"
        Return "False"
    End Function

    ''' <summary>
    ''' Doubles each apostrophe so the text can sit inside a SQL string; Nothing gives "".
    ''' </summary>
    Public Function AddApostrophe(ByVal sValue As String) As String
        If sValue Is Nothing Then Return ""
        Return sValue.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Returns the date as yyyy-MM-dd, which sorts as text and reads back in any culture.
    ''' </summary>
    Public Function FormatDate(ByVal dtValue As Date) As String
        Return dtValue.ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Returns "NULL" for -1 (no player: the opponent's rows), else the number.
    ''' </summary>
    Public Function NumberOrNull(ByVal iValue As Integer) As String
        If iValue = -1 Then Return "NULL"
        Return CStr(iValue)
    End Function

    ''' <summary>
    ''' Moves the selected row of an unbound grid up one place, with its selection.
    ''' </summary>
    Public Sub MoveRowUpInDataGridView(ByVal dgv As DataGridView)
        Try
            MoveSelectedRow(dgv, -1)
        Catch ex As Exception
            Throw New Exception("clsUtilityLib.MoveRowUpInDataGridView->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the selected row of an unbound grid down one place, with its selection.
    ''' </summary>
    Public Sub MoveRowDownInDataGridView(ByVal dgv As DataGridView)
        Try
            MoveSelectedRow(dgv, 1)
        Catch ex As Exception
            Throw New Exception("clsUtilityLib.MoveRowDownInDataGridView->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub MoveSelectedRow(ByVal dgv As DataGridView, ByVal iStep As Integer)
        If dgv.CurrentRow Is Nothing Then Exit Sub
        Dim iFrom As Integer = dgv.CurrentRow.Index
        Dim iTo As Integer = iFrom + iStep
        Dim iLast As Integer = dgv.Rows.Count - 1
        If dgv.AllowUserToAddRows Then iLast -= 1
        If iFrom > iLast OrElse iTo < 0 OrElse iTo > iLast Then Exit Sub
        Dim row As DataGridViewRow = dgv.Rows(iFrom)
        dgv.Rows.RemoveAt(iFrom)
        dgv.Rows.Insert(iTo, row)
        dgv.ClearSelection()
        dgv.CurrentCell = dgv.Rows(iTo).Cells(dgv.CurrentCell.ColumnIndex)
        dgv.Rows(iTo).Selected = True
    End Sub

End Class
