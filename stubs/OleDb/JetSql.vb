' Part of the stand-in for the Jet 4.0 OLE DB provider; it is not Jet.
' It puts the Jet forms the program sends into SQLite's dialect, token by token (no SQL parser).
Imports System.Text.RegularExpressions

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' The rules: ? becomes @p1, @p2 ... in order; "text" becomes 'text'; + next to a string literal
    ''' or a text column becomes ||; CStr(x) becomes CAST(x AS TEXT); "table IN '&lt;file&gt;.mdb'"
    ''' becomes the table of that database, attached; [x] in a LIKE pattern matches a literal x;
    ''' ALTER TABLE ... ALTER COLUMN does nothing.
    ''' </summary>
    Friend Module JetSql

        Private ReadOnly rxToken As New Regex("'(?:[^']|'')*'|""(?:[^""]|"""")*""|\[[^\]]*\]|[A-Za-z_][A-Za-z0-9_]*|\s+|.", RegexOptions.Singleline)
        Private ReadOnly rxAlterColumn As New Regex("^\s*ALTER\s+TABLE\s+\S+\s+ALTER\s+COLUMN\s", RegexOptions.IgnoreCase)

        ''' <summary>
        ''' Returns the SQLite statement and, in nMarkers, how many parameters it takes; Nothing for
        ''' a statement that is accepted and does nothing.
        ''' </summary>
        Public Function Translate(ByVal sJet As String, ByVal cnn As OleDbConnection, ByRef nMarkers As Integer) As String
            nMarkers = 0
            If rxAlterColumn.IsMatch(sJet) Then Return Nothing
            Dim lstTokens As New List(Of String)
            For Each m As Match In rxToken.Matches(sJet)
                lstTokens.Add(m.Value)
            Next
            Dim stkCStr As New Stack(Of Integer)
            Dim nDepth As Integer = 0
            For i As Integer = 0 To lstTokens.Count - 1
                Dim sToken As String = lstTokens(i)
                If sToken.Length > 1 AndAlso sToken.StartsWith("""") Then
                    lstTokens(i) = Quoted(sToken.Substring(1, sToken.Length - 2).Replace("""""", """"))
                ElseIf sToken = "?" Then
                    nMarkers += 1
                    lstTokens(i) = "@p" & nMarkers.ToString
                ElseIf sToken = "+" Then
                    If IsText(lstTokens, Neighbour(lstTokens, i, -1), cnn) OrElse IsText(lstTokens, Neighbour(lstTokens, i, 1), cnn) Then lstTokens(i) = "||"
                ElseIf sToken = "(" Then
                    nDepth += 1
                ElseIf sToken = ")" Then
                    If stkCStr.Count > 0 AndAlso stkCStr.Peek = nDepth Then
                        stkCStr.Pop()
                        lstTokens(i) = " AS TEXT)"
                    End If
                    nDepth -= 1
                ElseIf sToken.Equals("CStr", StringComparison.OrdinalIgnoreCase) AndAlso NextIs(lstTokens, i, "(") Then
                    lstTokens(i) = "CAST"
                    stkCStr.Push(nDepth + 1)
                ElseIf sToken.Equals("IN", StringComparison.OrdinalIgnoreCase) Then
                    Dim iFile As Integer = Neighbour(lstTokens, i, 1)
                    Dim iTable As Integer = Neighbour(lstTokens, i, -1)
                    If iFile >= 0 AndAlso iTable >= 0 AndAlso lstTokens(iFile).StartsWith("'") AndAlso lstTokens(iFile).ToLower.EndsWith(".mdb'") Then
                        Dim sPath As String = lstTokens(iFile).Substring(1, lstTokens(iFile).Length - 2).Replace("''", "'")
                        lstTokens(iTable) = cnn.Attach(sPath) & "." & lstTokens(iTable)
                        lstTokens(i) = String.Empty
                        lstTokens(iFile) = String.Empty
                    End If
                ElseIf sToken.Equals("LIKE", StringComparison.OrdinalIgnoreCase) Then
                    Dim iPattern As Integer = Neighbour(lstTokens, i, 1)
                    If iPattern >= 0 AndAlso lstTokens(iPattern).StartsWith("'") AndAlso lstTokens(iPattern).Contains("[") Then
                        lstTokens(iPattern) = Regex.Replace(lstTokens(iPattern).Replace("\", "\\"), "\[(.)\]", Function(m) If("%_".Contains(m.Groups(1).Value), "\", "") & m.Groups(1).Value) & " ESCAPE '\'"
                    End If
                End If
            Next
            Return String.Concat(lstTokens)
        End Function

        Private Function Quoted(ByVal sText As String) As String
            Return "'" & sText.Replace("'", "''") & "'"
        End Function

        ''' <summary>
        ''' The index of the nearest token before (nStep -1) or after (nStep 1) that is not blank; -1
        ''' when there is none.
        ''' </summary>
        Private Function Neighbour(ByVal lstTokens As List(Of String), ByVal i As Integer, ByVal nStep As Integer) As Integer
            i += nStep
            While i >= 0 AndAlso i < lstTokens.Count
                If lstTokens(i).Trim.Length > 0 Then Return i
                i += nStep
            End While
            Return -1
        End Function

        Private Function NextIs(ByVal lstTokens As List(Of String), ByVal i As Integer, ByVal sToken As String) As Boolean
            Dim iNext As Integer = Neighbour(lstTokens, i, 1)
            Return iNext >= 0 AndAlso lstTokens(iNext) = sToken
        End Function

        ''' <summary>
        ''' A string literal, or a name (bracketed or not) of a text column.
        ''' </summary>
        Private Function IsText(ByVal lstTokens As List(Of String), ByVal i As Integer, ByVal cnn As OleDbConnection) As Boolean
            If i < 0 Then Return False
            Dim sToken As String = lstTokens(i)
            If sToken.StartsWith("'") OrElse sToken.StartsWith("""") Then Return True
            If sToken.StartsWith("[") Then sToken = sToken.Substring(1, sToken.Length - 2)
            Return cnn.IsTextColumn(sToken)
        End Function
    End Module

End Namespace
