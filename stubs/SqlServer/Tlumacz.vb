' Stand-in for Microsoft SQL Server: turns the T-SQL forms that BelroVio sends into SQLite.
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

''' <summary>
''' Rewrites T-SQL into SQLite SQL token by token: a regex cuts the text into literals, bracketed
''' names, comments, white space, words, numbers and operators, and Przetlumacz edits that list in
''' place, replacing or removing tokens, before joining it back. Podziel splits a batch only at
''' semicolons outside literals and comments and drops pieces holding nothing else. Funkcje
''' registers SPACE and DATEDIFF with SQLite once, and DATEDIFF's first argument is quoted during
''' translation so it arrives as a string.
''' </summary>
Module Tlumacz
    Private ReadOnly Wzor As New Regex("N?'(?:[^']|'')*'|\[[^\]]*\]|--[^\n]*|/\*.*?\*/|\s+|[\p{L}_@#$][\p{L}\p{N}_@#$]*|\d+(?:\.\d*)?|<>|<=|>=|!=|\|\||.", RegexOptions.Singleline)

    Private Function Tokeny(sql As String) As List(Of String)
        Return Wzor.Matches(sql).Cast(Of Match).Select(Function(m) m.Value).ToList
    End Function

    Private Function Pusty(t As String) As Boolean
        Return t.Trim = "" OrElse t.StartsWith("--") OrElse t.StartsWith("/*")
    End Function

    Private Function Literal(t As String) As Boolean
        Return t.StartsWith("'") OrElse t.StartsWith("N'")
    End Function

    ''' <summary>The statements of a batch, split at the semicolons between them.</summary>
    Public Function Podziel(sql As String) As List(Of String)
        Dim wynik As New List(Of String), biezace As New StringBuilder
        For Each t In Tokeny(sql)
            If t = ";" Then
                wynik.Add(biezace.ToString) : biezace.Clear()
            Else
                biezace.Append(t)
            End If
        Next
        wynik.Add(biezace.ToString)
        Return wynik.Where(Function(s) Tokeny(s).Any(Function(t) Not Pusty(t))).ToList
    End Function

    ''' <summary>Index of the next token that is not white space, or -1.</summary>
    Private Function Nastepny(t As List(Of String), i As Integer) As Integer
        For j = i + 1 To t.Count - 1
            If Not Pusty(t(j)) Then Return j
        Next
        Return -1
    End Function

    Private Function Poprzedni(t As List(Of String), i As Integer) As Integer
        For j = i - 1 To 0 Step -1
            If Not Pusty(t(j)) Then Return j
        Next
        Return -1
    End Function

    ''' <summary>Index of the parenthesis that closes the one at i.</summary>
    Private Function Zamkniecie(t As List(Of String), i As Integer) As Integer
        Dim glebokosc = 0
        For j = i To t.Count - 1
            If t(j) = "(" Then glebokosc += 1
            If t(j) = ")" Then glebokosc -= 1 : If glebokosc = 0 Then Return j
        Next
        Return t.Count - 1
    End Function

    Private Function Jest(t As List(Of String), i As Integer, slowo As String) As Boolean
        Return i >= 0 AndAlso i < t.Count AndAlso String.Equals(t(i), slowo, StringComparison.OrdinalIgnoreCase)
    End Function

    Public Function Przetlumacz(sql As String, typKolumny As Func(Of String, String)) As String
        Dim t = Tokeny(sql)
        Dim tworzenieTabeli = Jest(t, Nastepny(t, -1), "CREATE") AndAlso Jest(t, Nastepny(t, Nastepny(t, -1)), "TABLE")
        Dim i = 0
        While i < t.Count
            Dim n = Nastepny(t, i)
            If t(i).StartsWith("N'") Then
                t(i) = t(i).Substring(1)
            ElseIf (Jest(t, i, "dbo") OrElse Jest(t, i, "[dbo]")) AndAlso Jest(t, n, ".") Then
                t.RemoveRange(i, n - i + 1) : Continue While
            ElseIf Jest(t, i, "ISNULL") AndAlso Jest(t, n, "(") Then
                t(i) = "IFNULL"
            ElseIf Jest(t, i, "SCOPE_IDENTITY") AndAlso Jest(t, n, "(") Then
                t(i) = "last_insert_rowid"
            ElseIf Jest(t, i, "sys") AndAlso Jest(t, n, ".") AndAlso Jest(t, Nastepny(t, n), "objects") Then
                t.RemoveRange(i + 1, Nastepny(t, n) - i)
                t(i) = "(SELECT name COLLATE NOCASE AS object_id, name, CASE type WHEN 'table' THEN 'U' ELSE 'V' END AS type FROM sqlite_master WHERE type IN ('table', 'view'))"
            ElseIf Jest(t, i, "OBJECT_ID") AndAlso Jest(t, n, "(") Then
                Dim k = Zamkniecie(t, n), a = Nastepny(t, n)
                Dim nazwa = t(a).TrimStart("N"c).Trim("'"c).Split("."c).Last.Trim("["c, "]"c)
                t.RemoveRange(i + 1, k - i)
                ' The name comes back as a string literal whether or not such an object exists,
                ' where SQL Server's OBJECT_ID gives an integer id, or NULL for a missing object.
                t(i) = "'" & nazwa & "'"
            ElseIf Jest(t, i, "DATEDIFF") AndAlso Jest(t, n, "(") Then
                Dim a = Nastepny(t, n)
                t(a) = "'" & t(a) & "'"
            ElseIf t(i) = "+" AndAlso (Literal(t(Math.Max(Poprzedni(t, i), 0))) OrElse (n > 0 AndAlso Literal(t(n)))) Then
                t(i) = "||"
            ElseIf Jest(t, i, "CAST") AndAlso Jest(t, n, "(") Then
                Dim k = Zamkniecie(t, n), glebokosc = 0, jako = -1
                For j = n + 1 To k - 1
                    If t(j) = "(" Then glebokosc += 1
                    If t(j) = ")" Then glebokosc -= 1
                    If glebokosc = 0 AndAlso Jest(t, j, "AS") Then jako = j
                Next
                Dim typ = String.Concat(t.Skip(jako + 1).Take(k - jako - 1)).Trim.ToLowerInvariant
                Dim wyrazenie = String.Concat(t.Skip(n + 1).Take(jako - n - 1)).Trim
                Dim skala = Regex.Match(typKolumny(wyrazenie.Split("."c).Last), "^(?:decimal|numeric)\s*\(\s*\d+\s*,\s*(\d+)\s*\)", RegexOptions.IgnoreCase)
                If typ.Contains("char") AndAlso Regex.IsMatch(wyrazenie, "^[\w.]+$") AndAlso skala.Success Then
                    t.RemoveRange(i + 1, k - i)
                    t(i) = "printf('%." & skala.Groups(1).Value & "f', " & wyrazenie & ")"
                Else
                    t.RemoveRange(jako + 1, k - jako - 1)
                    t.Insert(jako + 1, If(typ.Contains("date") OrElse typ.Contains("char") OrElse typ.Contains("text"), " TEXT", If(typ.Contains("int") OrElse typ = "bit", " INTEGER", If(typ.Contains("float"), " REAL", " NUMERIC"))))
                End If
            ElseIf Jest(t, i, "int") AndAlso Jest(t, n, "IDENTITY") Then
                Dim k = Zamkniecie(t, Nastepny(t, n))
                t.RemoveRange(i + 1, k - i)
                t(i) = "INTEGER PRIMARY KEY AUTOINCREMENT"
            ElseIf tworzenieTabeli AndAlso Regex.IsMatch(t(i), "^(n?varchar|n?char|n?text)$", RegexOptions.IgnoreCase) AndAlso Poprzedni(t, i) > 0 AndAlso Not Jest(t, Poprzedni(t, i), "(") Then
                Dim k = i
                If Jest(t, n, "(") Then
                    k = Zamkniecie(t, n)
                    If Jest(t, Nastepny(t, n), "max") Then t.RemoveRange(i + 1, k - i) : k = i
                End If
                t.Insert(k + 1, " COLLATE NOCASE")
            ElseIf Jest(t, i, "TOP") AndAlso (Jest(t, Poprzedni(t, i), "SELECT") OrElse Jest(t, Poprzedni(t, i), "DISTINCT")) Then
                Dim koniec = n, ile = t(n)
                If t(n) = "(" Then koniec = Zamkniecie(t, n) : ile = String.Concat(t.Skip(n + 1).Take(koniec - n - 1))
                t.RemoveRange(i, koniec - i + 1)
                Dim glebokosc = 0, j = i
                While j < t.Count
                    If t(j) = "(" Then glebokosc += 1
                    If t(j) = ")" Then glebokosc -= 1 : If glebokosc < 0 Then Exit While
                    j += 1
                End While
                t.Insert(j, " LIMIT " & ile.Trim & " ")
                Continue While
            End If
            i += 1
        End While
        Return String.Concat(t)
    End Function
End Module

''' <summary>The T-SQL functions that SQLite lacks.</summary>
Module Funkcje
    Private Zarejestrowane As Boolean

    Public Sub Zarejestruj()
        If Zarejestrowane Then Return
        SqliteFunction.RegisterFunction(GetType(Space))
        SqliteFunction.RegisterFunction(GetType(DateDiff))
        Zarejestrowane = True
    End Sub

    <SqliteFunction(Name:="SPACE", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Class Space
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            ' A negative or NULL count throws here, where SQL Server's SPACE gives NULL.
            Return New String(" "c, CInt(args(0)))
        End Function
    End Class

    ''' <summary>DATEDIFF(part, a, b): the part's boundaries crossed from a to b.</summary>
    <SqliteFunction(Name:="DATEDIFF", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Class DateDiff
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            Dim a, b As Date
            If Not Date.TryParse(Convert.ToString(args(1)), a) OrElse Not Date.TryParse(Convert.ToString(args(2)), b) Then Return DBNull.Value
            Select Case Convert.ToString(args(0)).ToLowerInvariant
                Case "second", "ss", "s" : Return CLng(Math.Floor((b - a.Date).TotalSeconds) - Math.Floor((a - a.Date).TotalSeconds))
                Case "minute", "mi", "n" : Return CLng(Math.Floor((b - a.Date).TotalMinutes) - Math.Floor((a - a.Date).TotalMinutes))
                Case "hour", "hh" : Return CLng(Math.Floor((b - a.Date).TotalHours) - Math.Floor((a - a.Date).TotalHours))
                ' Any other part, month and year included, gives whole days here, where SQL Server
                ' counts that part's own boundaries.
                Case Else : Return CLng((b.Date - a.Date).TotalDays)
            End Select
        End Function
    End Class
End Module
