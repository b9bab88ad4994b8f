' Stand-in for Microsoft SQL Server: each database is a SQLite file in the data folder; a batch
' of T-SQL is split into statements, turned into SQLite (Tlumacz) and run; BACKUP and RESTORE copy
' the database file.
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Module Bazy
    Public Folder As String
    Private ReadOnly Otwarte As New Dictionary(Of String, SqliteConnection)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly Blokada As New Object

    Private Function Plik(nazwa As String) As String
        Return Path.Combine(Folder, nazwa.Trim("["c, "]"c).ToLowerInvariant & ".sqlite")
    End Function

    Public Function Polaczenie(nazwa As String) As SqliteConnection
        SyncLock Blokada
            Dim c As SqliteConnection = Nothing
            If Not Otwarte.TryGetValue(nazwa, c) Then
                Funkcje.Zarejestruj()
                c = New SqliteConnection("Data Source=" & Plik(nazwa))
                c.Open()
                Otwarte(nazwa) = c
            End If
            Return c
        End SyncLock
    End Function

    Private Sub Zamknij(nazwa As String)
        Dim c As SqliteConnection = Nothing
        If Otwarte.TryGetValue(nazwa, c) Then
            c.Close()
            Otwarte.Remove(nazwa)
        End If
    End Sub

    Private Function Sciezka(s As String) As String
        Return s.Replace("''", "'").Replace("\"c, Path.DirectorySeparatorChar)
    End Function

    Public Sub WykonajPaczke(sesja As Sesja, sql As String, wynik As Odpowiedz)
        SyncLock Blokada
            Try
                Paczka(sesja, sql, wynik)
            Catch ex As Exception
                ' The first failing statement ends the whole batch here, while SQL Server goes on
                ' after statement-level errors such as a constraint violation.
                wynik.Blad(ex.Message)
            End Try
        End SyncLock
    End Sub

    Private Sub Paczka(sesja As Sesja, sql As String, wynik As Odpowiedz)
        Dim m = Regex.Match(sql, "RESTORE\s+DATABASE\s+(\S+)\s+FROM\s+DISK\s*=\s*'((?:[^']|'')*)'", RegexOptions.IgnoreCase)
        If m.Success Then
            If Regex.IsMatch(sql, "^\s*USE\s+master\b", RegexOptions.IgnoreCase) Then sesja.Baza = "master"
            Zamknij(m.Groups(1).Value)
            ' RESTORE only copies the named file over the database file and reads no WITH options,
            ' whereas SQL Server restores from a backup set written by BACKUP.
            File.Copy(Sciezka(m.Groups(2).Value), Plik(m.Groups(1).Value), True)
            wynik.Done(1, 0, 0)
            Return
        End If
        m = Regex.Match(sql, "^\s*BACKUP\s+DATABASE\s+(\S+)\s+TO\s+DISK\s*=\s*'((?:[^']|'')*)'", RegexOptions.IgnoreCase)
        If m.Success Then
            Dim cel = Sciezka(m.Groups(2).Value)
            ' An existing target file is replaced, whereas SQL Server's BACKUP by default (NOINIT)
            ' appends the new backup set to that file.
            If File.Exists(cel) Then File.Delete(cel)
            Using cmd As New SqliteCommand("VACUUM INTO '" & cel.Replace("'", "''") & "'", Polaczenie(m.Groups(1).Value))
                cmd.ExecuteNonQuery()
            End Using
            wynik.Done(1, 0, 0)
            Return
        End If
        m = Regex.Match(sql, "^\s*IF\s+(NOT\s+)?EXISTS\s*(\(.*?\))\s*BEGIN\b(.*)\bEND\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        If m.Success Then
            Dim jest = Convert.ToInt64(Wykonaj(sesja, "SELECT EXISTS " & m.Groups(2).Value, Nothing)) = 1
            If jest Xor m.Groups(1).Success Then Paczka(sesja, m.Groups(3).Value, wynik)
            Return
        End If
        For Each polecenie In Tlumacz.Podziel(sql)
            m = Regex.Match(polecenie, "^\s*USE\s+\[?(\w+)\]?\s*$", RegexOptions.IgnoreCase)
            If m.Success Then
                sesja.Baza = m.Groups(1).Value
                Polaczenie(sesja.Baza)
                wynik.ZmianaBazy(sesja.Baza)
            ElseIf Not Regex.IsMatch(polecenie, "^\s*SET\s", RegexOptions.IgnoreCase) Then
                Wykonaj(sesja, polecenie, wynik)
            End If
        Next
    End Sub

    ''' <summary>Runs one statement; with an answer, writes its rows or count there; gives the first value.</summary>
    Private Function Wykonaj(sesja As Sesja, polecenie As String, wynik As Odpowiedz) As Object
        Dim c = Polaczenie(sesja.Baza)
        Dim sqlite = Tlumacz.Przetlumacz(polecenie, Function(kol) TypKolumny(c, kol))
        Using cmd As New SqliteCommand(sqlite, c)
            Using r = cmd.ExecuteReader()
                If r.FieldCount = 0 Then
                    Dim slowo = Regex.Match(polecenie, "\w+").Value.ToUpperInvariant
                    Dim kod As UShort = If(slowo = "INSERT", &HC3US, If(slowo = "UPDATE", &HC5US, If(slowo = "DELETE", &HC4US, 0US)))
                    If wynik IsNot Nothing Then wynik.Done(If(kod = 0, &H1US, &H11US), kod, Math.Max(r.RecordsAffected, 0))
                    Return Nothing
                End If
                Dim kolumny As New List(Of Kolumna)
                For i = 0 To r.FieldCount - 1
                    kolumny.Add(New Kolumna With {.Nazwa = r.GetName(i), .Typ = r.GetDataTypeName(i)})
                Next
                Dim wiersze As New List(Of Object())
                While r.Read()
                    Dim w(r.FieldCount - 1) As Object
                    For i = 0 To r.FieldCount - 1
                        Try
                            w(i) = r.GetValue(i)
                        Catch ex As FormatException
                            Dim d As Date
                            w(i) = If(Date.TryParse(r.GetString(i), Globalization.CultureInfo.GetCultureInfo("pl-PL"), Globalization.DateTimeStyles.None, d), CObj(d), DBNull.Value)
                        End Try
                    Next
                    wiersze.Add(w)
                End While
                For i = 0 To kolumny.Count - 1
                    UstalTyp(kolumny(i), wiersze.Select(Function(w) w(i)))
                Next
                If wynik IsNot Nothing Then
                    wynik.Tabela(kolumny, wiersze)
                    wynik.Done(&H11, &HC1, wiersze.Count)
                End If
                Return If(wiersze.Count > 0, wiersze(0)(0), Nothing)
            End Using
        End Using
    End Function

    ''' <summary>The SQL Server type of a declared type, or, for an expression, of its values.</summary>
    Private Sub UstalTyp(k As Kolumna, wartosci As IEnumerable(Of Object))
        Dim dekl = k.Typ.ToLowerInvariant
        Dim m = Regex.Match(dekl, "^(decimal|numeric)\s*\(\s*\d+\s*,\s*(\d+)\s*\)")
        If m.Success Then
            k.Typ = "DECIMAL" : k.Skala = CInt(m.Groups(2).Value)
        ElseIf dekl = "bit" Then
            k.Typ = "BIT"
        ElseIf dekl.Contains("int") Then
            k.Typ = "INT"
        ElseIf dekl.Contains("date") Then
            k.Typ = "DATETIME"
        ElseIf dekl = "float" OrElse dekl = "real" Then
            k.Typ = "FLOAT"
        ElseIf dekl.Contains("char") OrElse dekl.Contains("text") Then
            k.Typ = "NVARCHAR"
        Else
            Dim typy = wartosci.Where(Function(v) v IsNot Nothing AndAlso Not IsDBNull(v)).Select(Function(v) v.GetType).Distinct.ToList
            If typy.Count = 0 OrElse typy.Contains(GetType(String)) Then
                k.Typ = "NVARCHAR"
            ElseIf typy.Contains(GetType(Double)) Then
                k.Typ = "FLOAT"
            ElseIf typy.Contains(GetType(Decimal)) Then
                k.Typ = "DECIMAL" : k.Skala = 6
            ElseIf typy.Contains(GetType(Date)) Then
                k.Typ = "DATETIME"
            ElseIf typy.Contains(GetType(Boolean)) Then
                k.Typ = "BIT"
            Else
                k.Typ = If(wartosci.All(Function(v) IsDBNull(v) OrElse (Convert.ToInt64(v) >= Integer.MinValue AndAlso Convert.ToInt64(v) <= Integer.MaxValue)), "INT", "BIGINT")
            End If
        End If
    End Sub

    ''' <summary>The declared type of a column of this database's tables, "" when none has it.</summary>
    Private Function TypKolumny(c As SqliteConnection, kolumna As String) As String
        Using cmd As New SqliteCommand("SELECT p.type FROM sqlite_master t, pragma_table_info(t.name) p WHERE t.type = 'table' AND p.name = @k COLLATE NOCASE LIMIT 1", c)
            cmd.Parameters.AddWithValue("@k", kolumna)
            Return Convert.ToString(cmd.ExecuteScalar())
        End Using
    End Function
End Module
