' Stand-in for JK_Biblioteka_3_5 (the author's own library, not to be had): the data access of
' the program, through System.Data.SqlClient, and the dBase IV reader of the "Plik RP...." import.
Imports System.Data.SqlClient

Public Module Module_JK_Tabele
    Public Connection_Baza As SqlConnection
    Public Connection_Konfiguracja As SqlConnection
    Public Tabela_WykonajPolecenie_Baza_Command As SqlCommand
    Public Tabela_WykonajPolecenie_Konfiguracja_Command As SqlCommand

    Public _Serwer, _Serwer_Baza, _Serwer_Konfiguracja, _Serwer_User, _Serwer_Haslo, _Serwer_Baza_Akronim, __OPT_Baza As String
    Public _Serwer_Integrated_Security, _Wspolpraca_Z_Optima, _Wspolpraca_Z_Subiekt As Boolean

    ''' <summary>The connection keys of the registry with their defaults: the SQL Server stand-in on this machine.</summary>
    Public ReadOnly Klucze_Polaczenia As New Dictionary(Of String, String) From {
        {"Serwer", "127.0.0.1,1433"}, {"Serwer_Baza", "BelroVio"}, {"Serwer_Konfiguracja", "JK_Konfiguracja"},
        {"Serwer_User", "sa"}, {"Serwer_Haslo", "sa"}, {"Serwer_Integrated_Security", "Nie"}}

    Public Sub Ustal_Connection(ByVal _Form As Form)
        _Serwer = Rejestr_Odczytaj("Serwer")
        _Serwer_Baza = Rejestr_Odczytaj("Serwer_Baza")
        _Serwer_Konfiguracja = Rejestr_Odczytaj("Serwer_Konfiguracja")
        _Serwer_User = Rejestr_Odczytaj("Serwer_User")
        _Serwer_Haslo = Rejestr_Odczytaj("Serwer_Haslo")
        _Serwer_Integrated_Security = Rejestr_Odczytaj("Serwer_Integrated_Security").ToString.Trim.ToUpper = "TAK"
        Try
            Connection_Baza = New SqlConnection(Polaczenie(_Serwer_Baza))
            Connection_Baza.Open()
            Connection_Konfiguracja = New SqlConnection(Polaczenie(_Serwer_Konfiguracja))
            Connection_Konfiguracja.Open()
            Tabela_WykonajPolecenie_Baza_Command = New SqlCommand With {.Connection = Connection_Baza, .CommandTimeout = 1500}
            Tabela_WykonajPolecenie_Konfiguracja_Command = New SqlCommand With {.Connection = Connection_Konfiguracja, .CommandTimeout = 1500}
            _Form.Tag = True
        Catch ex As Exception
            Komunikat("Czerwone", "ICO_Uwaga", "Błąd", "Brak połączenia z serwerem SQL " & _Serwer & "||" & ex.Message, "", "ICO_OK", "", "", True)
            _Form.Tag = False
        End Try
    End Sub

    Private Function Polaczenie(ByVal _Baza As String) As String
        Return "Data Source=" & _Serwer & ";Initial Catalog=" & _Baza & ";" &
            If(_Serwer_Integrated_Security, "Integrated Security=True", "user id=" & _Serwer_User & ";password=" & _Serwer_Haslo)
    End Function

    ''' <summary>The command of the chosen database, or Nothing while there is no connection.</summary>
    Private Function Polecenie(ByVal _SQL As String, ByVal _Konfiguracja As Boolean) As SqlCommand
        Dim cmd = If(_Konfiguracja, Tabela_WykonajPolecenie_Konfiguracja_Command, Tabela_WykonajPolecenie_Baza_Command)
        If cmd Is Nothing OrElse cmd.Connection.State <> ConnectionState.Open Then Return Nothing
        cmd.CommandText = _SQL
        Return cmd
    End Function

    Public Function Tabela_Select(ByVal _Select As String, ByVal _From As String, ByVal _Where As String, ByVal _Order As String, Optional ByVal _Konfiguracja As Boolean = False) As DataTable
        Return Tabela_WykonajPolecenie_ExecuteReader("SELECT " & _Select & " FROM " & _From &
            If(_Where.Trim <> "", " WHERE " & _Where, "") & If(_Order.Trim <> "", " ORDER BY " & _Order, ""), _Konfiguracja)
    End Function

    Public Function Tabela_WykonajPolecenie_ExecuteReader(ByVal _SQL As String, Optional ByVal _Konfiguracja As Boolean = False) As DataTable
        Dim dt As New DataTable
        Dim cmd = Polecenie(_SQL, _Konfiguracja)
        If cmd IsNot Nothing Then
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
        End If
        Return dt
    End Function

    ''' <summary>Runs the statement and gives the rows it affected.</summary>
    Public Function Tabela_WykonajPolecenie(ByVal _SQL As String, Optional ByVal _Konfiguracja As Boolean = False) As Integer
        Dim cmd = Polecenie(_SQL, _Konfiguracja)
        Return If(cmd Is Nothing, 0, cmd.ExecuteNonQuery())
    End Function

    ''' <summary>Inserts one row and gives its new identity.</summary>
    Public Function Tabela_Insert(ByVal _Tabela As String, ByVal _Kolumny As String, ByVal _Wartosci As String, ByVal _ID As String, ByVal _ID2 As String, Optional ByVal _Konfiguracja As Boolean = False) As Integer
        Dim cmd = Polecenie("INSERT INTO " & _Tabela & " (" & _Kolumny & ") VALUES (" & _Wartosci & "); SELECT CAST(SCOPE_IDENTITY() AS int)", _Konfiguracja)
        Return If(cmd Is Nothing, 0, CInt(cmd.ExecuteScalar()))
    End Function

    ''' <summary>The dBase IV file _Tabela.dbf in _Folder, selected from ("field as alias" or "literal as alias").</summary>
    Public Function Tabela_Select_DBFIV(ByVal _Select As String, ByVal _Tabela As String, ByVal _Where As String, ByVal _Order As String, ByVal _Folder As String) As DataTable
        Dim plik = IO.Directory.GetFiles(_Folder).First(Function(f) String.Equals(IO.Path.GetFileName(f), _Tabela & ".dbf", StringComparison.OrdinalIgnoreCase))
        Dim dbf = Czytaj_DBF(IO.File.ReadAllBytes(plik))
        Dim wynik As New DataTable
        Dim pola As New List(Of Func(Of DataRow, Object))
        For Each pozycja In _Select.Split(","c)
            Dim czesci = Text.RegularExpressions.Regex.Split(pozycja.Trim, "\s+as\s+", Text.RegularExpressions.RegexOptions.IgnoreCase)
            Dim wyr = czesci(0).Trim
            If dbf.Columns.Contains(wyr) Then
                wynik.Columns.Add(czesci(1).Trim, dbf.Columns(wyr).DataType)
                pola.Add(Function(r) r(wyr))
            Else
                Dim stala As Object = If(wyr.StartsWith("'"), CObj(wyr.Trim("'"c)), CObj(Decimal.Parse(wyr, Globalization.CultureInfo.InvariantCulture)))
                wynik.Columns.Add(czesci(1).Trim, stala.GetType)
                pola.Add(Function(r) stala)
            End If
        Next
        For Each r As DataRow In dbf.Select(_Where, _Order)
            wynik.Rows.Add(pola.Select(Function(p) p(r)).ToArray)
        Next
        Return wynik
    End Function

    Private Function Czytaj_DBF(ByVal b As Byte()) As DataTable
        Dim dt As New DataTable
        Dim kodowanie = Text.Encoding.GetEncoding(1250)
        Dim ile = BitConverter.ToInt32(b, 4), naglowek = BitConverter.ToInt16(b, 8), dlugosc = BitConverter.ToInt16(b, 10)
        Dim pola As New List(Of Tuple(Of Char, Integer, Integer))
        Dim p = 32
        While b(p) <> &HD
            Dim typ = Chr(b(p + 11))
            dt.Columns.Add(kodowanie.GetString(b, p, 11).TrimEnd(Chr(0), " "c), If(typ = "N"c OrElse typ = "F"c, GetType(Decimal), GetType(String)))
            pola.Add(Tuple.Create(typ, p, CInt(b(p + 16))))
            p += 32
        End While
        For i = 0 To ile - 1
            Dim start = naglowek + i * dlugosc
            If b(start) = AscW("*"c) Then Continue For
            Dim wiersz = dt.NewRow, poz = start + 1
            For k = 0 To pola.Count - 1
                Dim s = kodowanie.GetString(b, poz, pola(k).Item3).Trim
                poz += pola(k).Item3
                Select Case pola(k).Item1
                    Case "N"c, "F"c
                        If s <> "" Then wiersz(k) = Decimal.Parse(s, Globalization.CultureInfo.InvariantCulture)
                    Case "D"c
                        wiersz(k) = If(s.Length = 8, s.Substring(0, 4) & "-" & s.Substring(4, 2) & "-" & s.Substring(6, 2), s)
                    Case Else
                        wiersz(k) = s
                End Select
            Next
            dt.Rows.Add(wiersz)
        Next
        Return dt
    End Function
End Module
