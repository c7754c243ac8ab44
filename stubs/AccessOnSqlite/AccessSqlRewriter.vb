Imports System.Text.RegularExpressions

''' <summary>
''' Stand-in part of the Access (Jet) provider: rewrites the only Access SQL forms that SQLite
''' reads otherwise, and leaves the rest of the statement as it is:
'''   1. an alias reused later in the same SELECT list gets its expression in its place;
'''   2. + beside a text literal joins text, as ||;
'''   3. / divides as decimals;
'''   4. FORMAT(x, '##.##') gives Access's text, up to that many decimals;
'''   5. @@IDENTITY, the last key this connection inserted, is last_insert_rowid().
''' </summary>
Public NotInheritable Class AccessSqlRewriter

    Private Shared ReadOnly rxToken As New Regex("'(?:[^']|'')*'|\[[^\]]*\]|[A-Za-z_][A-Za-z0-9_]*|@@[A-Za-z]+|[0-9]+(?:\.[0-9]+)?|\s+|.", RegexOptions.Compiled)

    Private Sub New()
    End Sub

    Public Shared Function Rewrite(ByVal sSql As String) As String
        Dim lstTokens As New List(Of String)
        For Each m As Match In rxToken.Matches(sSql)
            lstTokens.Add(m.Value)
        Next
        For i As Integer = lstTokens.Count - 1 To 0 Step -1
            If lstTokens(i) = "/" Then lstTokens(i) = "* 1.0 /"
        Next
        For i As Integer = lstTokens.Count - 1 To 0 Step -1
            If IsWord(lstTokens(i), "SELECT") Then ReplaceReusedAliases(lstTokens, i)
        Next
        For i As Integer = lstTokens.Count - 1 To 0 Step -1
            If IsWord(lstTokens(i), "FORMAT") Then ReplaceFormat(lstTokens, i)
        Next
        For i As Integer = 0 To lstTokens.Count - 1
            If IsWord(lstTokens(i), "@@IDENTITY") Then lstTokens(i) = "last_insert_rowid()"
            If lstTokens(i) = "+" AndAlso (IsText(lstTokens, Neighbour(lstTokens, i, -1)) OrElse IsText(lstTokens, Neighbour(lstTokens, i, 1))) Then
                lstTokens(i) = "||"
            End If
        Next
        Return String.Concat(lstTokens)
    End Function

    ''' <summary>In the SELECT list after iSelect, an alias named in a later item gets its expression in its place.</summary>
    Private Shared Sub ReplaceReusedAliases(ByVal lstTokens As List(Of String), ByVal iSelect As Integer)
        Dim htAliases As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Dim iDepth As Integer = 0
        Dim iItemStart As Integer = iSelect + 1
        Dim i As Integer = iSelect + 1
        Do While i <= lstTokens.Count
            Dim sTok As String = If(i < lstTokens.Count, lstTokens(i), "")
            Dim bEnd As Boolean = (i = lstTokens.Count) OrElse (iDepth = 0 AndAlso (sTok = ")" OrElse IsWord(sTok, "FROM")))
            If bEnd OrElse (iDepth = 0 AndAlso sTok = ",") Then
                ' the item's alias, when it ends in AS name
                Dim iLast As Integer = Neighbour(lstTokens, i, -1, iItemStart)
                Dim iAs As Integer = Neighbour(lstTokens, iLast, -1, iItemStart)
                If iAs >= 0 AndAlso iLast >= 0 AndAlso IsWord(lstTokens(iAs), "AS") Then
                    htAliases(lstTokens(iLast)) = "(" & String.Concat(lstTokens.GetRange(iItemStart, iAs - iItemStart)).Trim() & ")"
                End If
                If bEnd Then Exit Do
                iItemStart = i + 1
            ElseIf sTok = "(" Then
                iDepth += 1
            ElseIf sTok = ")" Then
                iDepth -= 1
            ElseIf htAliases.ContainsKey(sTok) AndAlso Not IsQualified(lstTokens, i) Then
                lstTokens(i) = htAliases(sTok)
            End If
            i += 1
        Loop
    End Sub

    ''' <summary>FORMAT(x, '##.##') becomes x printed with that many decimals, trailing zeros and a leading zero dropped.</summary>
    Private Shared Sub ReplaceFormat(ByVal lstTokens As List(Of String), ByVal iFormat As Integer)
        Dim iOpen As Integer = Neighbour(lstTokens, iFormat, 1)
        If iOpen < 0 OrElse lstTokens(iOpen) <> "(" Then Return
        Dim iDepth As Integer = 0, iComma As Integer = -1
        For i As Integer = iOpen To lstTokens.Count - 1
            If lstTokens(i) = "(" Then iDepth += 1
            If lstTokens(i) = ")" Then iDepth -= 1
            If iDepth = 1 AndAlso lstTokens(i) = "," Then iComma = i
            If iDepth = 0 Then
                Dim iPattern As Integer = Neighbour(lstTokens, iComma, 1)
                If iComma < 0 OrElse Neighbour(lstTokens, iPattern, 1) <> i Then Return
                Dim mPattern As Match = Regex.Match(lstTokens(iPattern), "^'#*\.(#+)'$")
                If Not mPattern.Success Then Return
                Dim sValue As String = String.Concat(lstTokens.GetRange(iOpen + 1, iComma - iOpen - 1))
                lstTokens(iFormat) = "ltrim(rtrim(printf('%." & mPattern.Groups(1).Length & "f', " & sValue & "), '0'), '0')"
                lstTokens.RemoveRange(iFormat + 1, i - iFormat)
                Return
            End If
        Next
    End Sub

    Private Shared Function IsQualified(ByVal lstTokens As List(Of String), ByVal i As Integer) As Boolean
        Dim iBefore As Integer = Neighbour(lstTokens, i, -1)
        Dim iAfter As Integer = Neighbour(lstTokens, i, 1)
        Return (iBefore >= 0 AndAlso (lstTokens(iBefore) = "." OrElse IsWord(lstTokens(iBefore), "AS"))) OrElse
            (iAfter >= 0 AndAlso lstTokens(iAfter) = ".")
    End Function

    ''' <summary>Index of the next token that is not white space, in direction iStep; -1 past the ends.</summary>
    Private Shared Function Neighbour(ByVal lstTokens As List(Of String), ByVal i As Integer, ByVal iStep As Integer, Optional ByVal iMin As Integer = 0) As Integer
        If i < 0 Then Return -1
        i += iStep
        Do While i >= iMin AndAlso i < lstTokens.Count
            If lstTokens(i).Trim() <> "" Then Return i
            i += iStep
        Loop
        Return -1
    End Function

    Private Shared Function IsText(ByVal lstTokens As List(Of String), ByVal i As Integer) As Boolean
        Return i >= 0 AndAlso lstTokens(i).StartsWith("'")
    End Function

    Private Shared Function IsWord(ByVal sToken As String, ByVal sWord As String) As Boolean
        Return String.Equals(sToken, sWord, StringComparison.OrdinalIgnoreCase)
    End Function

End Class
