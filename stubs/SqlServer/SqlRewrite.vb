' Stands in for Microsoft SQL Server for the DranoRix program: rewrites the few T-SQL forms the program
' sends into PostgreSQL's dialect before the SQL is handed to PostgreSQL.
' [name] -> name, TOP n -> LIMIT n, DATEPART(WEEK, x) -> datepart('week', x), COLLATE DATABASE_DEFAULT -> (removed).
' @name parameters stay: Npgsql binds them by name.
Public Class SqlRewrite
    Private Shared ReadOnly TopArg As New Regex("\G\s*\(?\s*(\d+)\s*\)?")
    Private Shared ReadOnly CollateArg As New Regex("\G\s+DATABASE_DEFAULT\b", RegexOptions.IgnoreCase)
    Private Shared ReadOnly DatePartArg As New Regex("\G\s*\(\s*(\w+)\s*,")
    Private Shared ReadOnly PlainName As New Regex("^[A-Za-z_][A-Za-z0-9_]*$")

    Public ReadOnly Text As String
    ' Each identifier of the SQL text as the text spells it, found ignoring case.
    Private ReadOnly spelling As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    Public Sub New(sql As String)
        Dim sb As New StringBuilder
        Dim limits As New Dictionary(Of Integer, String)   ' TOP n waiting for the end of its query, by bracket depth
        Dim depth = 0, i = 0
        While i < sql.Length
            Dim c = sql(i)
            Dim j = i + 1
            Dim nextC = If(j < sql.Length, sql(j), ChrW(0))
            Select Case True
                Case c = "'"c
                    j = EndOfQuoted(sql, i)
                    sb.Append(sql, i, j - i)
                Case c = """"c
                    j = EndOfQuoted(sql, i)
                    sb.Append(sql, i, j - i)
                    spelling.TryAdd(sql.Substring(i + 1, Math.Max(0, j - i - 2)), sql.Substring(i + 1, Math.Max(0, j - i - 2)))
                Case c = "["c
                    j = sql.IndexOf("]"c, i) + 1
                    If j = 0 Then j = sql.Length
                    Dim name = sql.Substring(i + 1, Math.Max(0, j - i - 2))
                    spelling.TryAdd(name, name)
                    sb.Append(If(PlainName.IsMatch(name), name, """" & name & """"))
                Case c = "-"c AndAlso nextC = "-"c
                    j = sql.IndexOf(vbLf, i) + 1
                    If j = 0 Then j = sql.Length
                    sb.Append(sql, i, j - i)
                Case c = "/"c AndAlso nextC = "*"c
                    j = sql.IndexOf("*/", i + 2) + 2
                    If j = 1 Then j = sql.Length
                    sb.Append(sql, i, j - i)
                Case c = "("c
                    depth += 1
                    sb.Append(c)
                Case c = ")"c
                    EndLimit(sb, limits, depth)
                    depth -= 1
                    sb.Append(c)
                Case c = ";"c
                    EndLimit(sb, limits, depth)
                    sb.Append(c)
                Case c = "@"c OrElse c = "_"c OrElse Char.IsLetter(c)
                    While j < sql.Length AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c OrElse sql(j) = "@"c)
                        j += 1
                    End While
                    Dim word = sql.Substring(i, j - i)
                    Dim m As Match
                    If word.Equals("TOP", StringComparison.OrdinalIgnoreCase) AndAlso TopArg.Match(sql, j).Success Then
                        m = TopArg.Match(sql, j)
                        limits(depth) = m.Groups(1).Value
                        j += m.Length
                    ElseIf word.Equals("COLLATE", StringComparison.OrdinalIgnoreCase) AndAlso CollateArg.Match(sql, j).Success Then
                        j += CollateArg.Match(sql, j).Length
                    ElseIf word.Equals("DATEPART", StringComparison.OrdinalIgnoreCase) AndAlso DatePartArg.Match(sql, j).Success Then
                        m = DatePartArg.Match(sql, j)
                        sb.Append("datepart('" & m.Groups(1).Value.ToLowerInvariant() & "',")
                        depth += 1
                        j += m.Length
                    Else
                        If c <> "@"c Then spelling.TryAdd(word, word)
                        sb.Append(word)
                    End If
                Case Else
                    sb.Append(c)
            End Select
            i = j
        End While
        EndLimit(sb, limits, 0)
        Text = sb.ToString()
    End Sub

    ' PostgreSQL folds unquoted names to lower case: a result column gets the spelling the SQL text used.
    Public Function Spell(name As String) As String
        If name = "?column?" Then Return ""
        Dim s As String = Nothing
        Return If(spelling.TryGetValue(name, s), s, name)
    End Function

    Private Shared Sub EndLimit(sb As StringBuilder, limits As Dictionary(Of Integer, String), depth As Integer)
        If limits.ContainsKey(depth) Then
            sb.Append(" LIMIT " & limits(depth))
            limits.Remove(depth)
        End If
    End Sub

    ' Index just past the quote that closes the one at i (a doubled quote stays inside).
    Private Shared Function EndOfQuoted(sql As String, i As Integer) As Integer
        Dim q = sql(i)
        Dim j = i + 1
        While j < sql.Length
            If sql(j) = q Then
                If j + 1 < sql.Length AndAlso sql(j + 1) = q Then j += 1 Else Return j + 1
            End If
            j += 1
        End While
        Return sql.Length
    End Function
End Class
