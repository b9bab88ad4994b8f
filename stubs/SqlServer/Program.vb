' Stand-in for Microsoft SQL Server: listens on 127.0.0.1 and speaks the part of TDS 7.4 that
' System.Data.SqlClient uses (PRELOGIN without encryption, LOGIN7, SQL batches, ATTENTION).
' Usage: SqlServer.exe [port] [data folder]
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module Program
    Sub Main(args As String())
        Dim port = If(args.Length > 0, CInt(args(0)), 1433)
        Bazy.Folder = Path.GetFullPath(If(args.Length > 1, args(1), "data"))
        Directory.CreateDirectory(Bazy.Folder)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SQL Server stand-in on 127.0.0.1:" & port & ", data in " & Bazy.Folder)
        While True
            Dim klient = listener.AcceptTcpClient()
            Dim sesja As New Sesja(klient)
            Dim watek As New Threading.Thread(AddressOf sesja.Obsluz) With {.IsBackground = True}
            watek.Start()
        End While
    End Sub
End Module

''' <summary>One client connection.</summary>
Class Sesja
    Private ReadOnly Klient As TcpClient
    Private ReadOnly Strumien As Stream
    Private BazaLogowania As String = "master"
    Public Baza As String = "master"

    Public Sub New(k As TcpClient)
        Klient = k
        Strumien = k.GetStream()
    End Sub

    Public Sub Obsluz()
        Try
            While True
                Dim typ As Byte, status As Byte
                Dim dane = CzytajWiadomosc(typ, status)
                If dane Is Nothing Then Exit While
                Select Case typ
                    Case &H12 : Wyslij(&H4, Prelogin())
                    Case &H10 : Wyslij(&H4, Logowanie(dane))
                    Case &H1
                        ' Only the database is reset on a reset-connection batch, while SQL Server
                        ' also resets the session's SET options, drops its temporary tables and
                        ' rolls back open transactions.
                        If (status And &H8) <> 0 Then Baza = BazaLogowania
                        Dim naglowki = BitConverter.ToInt32(dane, 0)
                        Dim sql = Encoding.Unicode.GetString(dane, naglowki, dane.Length - naglowki)
                        Dim wynik As New Odpowiedz
                        Bazy.WykonajPaczke(Me, sql, wynik)
                        Wyslij(&H4, wynik.Koniec())
                    ' ATTENTION is only acknowledged: each batch runs to its end before the next
                    ' message is read, so nothing is cancelled, unlike SQL Server, which stops the
                    ' running request.
                    Case &H6
                        Dim wynik As New Odpowiedz
                        wynik.Done(&H20, 0, 0)
                        Wyslij(&H4, wynik.Dane.ToArray)
                    Case Else
                        Dim wynik As New Odpowiedz
                        wynik.Blad("Nieobsługiwane żądanie TDS " & typ)
                        Wyslij(&H4, wynik.Koniec())
                End Select
            End While
        Catch ex As IOException
        Finally
            Klient.Close()
        End Try
    End Sub

    Private Function CzytajWiadomosc(ByRef typ As Byte, ByRef status As Byte) As Byte()
        Dim wynik As New MemoryStream
        Do
            Dim nag = Czytaj(8)
            If nag Is Nothing Then Return Nothing
            typ = nag(0)
            status = status Or nag(1)
            Dim dlugosc = nag(2) * 256 + nag(3)
            Dim tresc = Czytaj(dlugosc - 8)
            If tresc Is Nothing Then Return Nothing
            wynik.Write(tresc, 0, tresc.Length)
            If (nag(1) And 1) <> 0 Then Return wynik.ToArray
        Loop
    End Function

    Private Function Czytaj(n As Integer) As Byte()
        Dim b(n - 1) As Byte
        Dim p = 0
        While p < n
            Dim r = Strumien.Read(b, p, n - p)
            If r = 0 Then Return Nothing
            p += r
        End While
        Return b
    End Function

    Private Sub Wyslij(typ As Byte, dane As Byte())
        Const Rozmiar = 4096
        Dim p = 0, nr As Byte = 1
        Do
            Dim n = Math.Min(Rozmiar - 8, dane.Length - p)
            Dim ostatni = p + n >= dane.Length
            Dim nag = New Byte() {typ, CByte(If(ostatni, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And 255), 0, 0, nr, 0}
            Strumien.Write(nag, 0, 8)
            Strumien.Write(dane, p, n)
            p += n
            nr = CByte((nr + 1) Mod 256)
            If ostatni Then Exit Do
        Loop
        Strumien.Flush()
    End Sub

    Private Shared Function Prelogin() As Byte()
        ' VERSION, ENCRYPTION = not supported, INSTOPT, MARS off
        Dim opcje = New Byte()() {New Byte() {16, 0, 0, 0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {0}}
        ' With no encryption offered, the LOGIN7 packet goes in clear text, password included,
        ' unlike SQL Server, which encrypts at least the login whenever the client supports it.
        Dim tokeny = New Byte() {0, 1, 2, 4}
        Dim m As New MemoryStream
        Dim poz = opcje.Length * 5 + 1
        For i = 0 To opcje.Length - 1
            m.Write(New Byte() {tokeny(i), CByte(poz >> 8), CByte(poz And 255), 0, CByte(opcje(i).Length)}, 0, 5)
            poz += opcje(i).Length
        Next
        m.WriteByte(&HFF)
        For Each o In opcje
            m.Write(o, 0, o.Length)
        Next
        Return m.ToArray
    End Function

    Private Function Logowanie(d As Byte()) As Byte()
        Dim poz = BitConverter.ToUInt16(d, 68), dl = BitConverter.ToUInt16(d, 70)
        ' No user name or password is checked, and any database name gets a connection, whereas
        ' SQL Server refuses a login with wrong credentials or an unknown database.
        BazaLogowania = If(dl > 0, Encoding.Unicode.GetString(d, poz, dl * 2), "master")
        Baza = BazaLogowania
        Bazy.Polaczenie(Baza)
        Dim w As New Odpowiedz
        w.ZmianaBazy(Baza)
        w.Dane.WriteByte(&HE3)
        w.Dane.Write(New Byte() {8, 0, 7, 5, 9, 4, &HD0, 0, &H34, 0}, 0, 10)
        Dim nazwa = Encoding.Unicode.GetBytes("SqlServer")
        Dim ack As New MemoryStream
        ack.Write(New Byte() {1, &H74, 0, 0, 4, CByte(nazwa.Length \ 2)}, 0, 6)
        ack.Write(nazwa, 0, nazwa.Length)
        ack.Write(New Byte() {16, 0, 0, 0}, 0, 4)
        w.Dane.WriteByte(&HAD)
        w.Dane.Write(BitConverter.GetBytes(CUShort(ack.Length)), 0, 2)
        ack.WriteTo(w.Dane)
        w.Done(0, 0, 0)
        Return w.Dane.ToArray
    End Function
End Class

''' <summary>The tokens of one answer: column metadata, rows, DONE and ERROR.</summary>
Class Odpowiedz
    Public ReadOnly Dane As New MemoryStream
    Private ZostalBlad As Boolean

    Private Sub Pisz(b As Byte())
        Dane.Write(b, 0, b.Length)
    End Sub

    Private Sub PiszTekst(s As String, Optional dlugi As Boolean = False)
        If dlugi Then Pisz(BitConverter.GetBytes(CUShort(s.Length))) Else Dane.WriteByte(CByte(s.Length))
        Pisz(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub ZmianaBazy(nowa As String)
        Dane.WriteByte(&HE3)
        Pisz(BitConverter.GetBytes(CUShort(3 + nowa.Length * 2)))
        Dane.WriteByte(1)
        PiszTekst(nowa)
        Dane.WriteByte(0)
    End Sub

    Public Sub Done(status As UShort, polecenie As UShort, wierszy As Long)
        Dane.WriteByte(&HFD)
        Pisz(BitConverter.GetBytes(status))
        Pisz(BitConverter.GetBytes(polecenie))
        Pisz(BitConverter.GetBytes(wierszy))
    End Sub

    Public Sub Blad(tekst As String)
        Dim tresc = Encoding.Unicode.GetBytes(tekst)
        Dane.WriteByte(&HAA)
        Pisz(BitConverter.GetBytes(CUShort(4 + 1 + 1 + 2 + tresc.Length + 1 + 1 + 4)))
        ' Every error carries number 50000, state 1 and class 16, where SQL Server reports the
        ' number and severity of the actual error.
        Pisz(BitConverter.GetBytes(50000))
        Pisz(New Byte() {1, 16})
        PiszTekst(tekst, True)
        Pisz(New Byte() {0, 0, 1, 0, 0, 0})
        ZostalBlad = True
        Done(&H2 Or &H1, 0, 0)
    End Sub

    ''' <summary>The answer, ending with a final DONE.</summary>
    Public Function Koniec() As Byte()
        Done(If(ZostalBlad, &H2US, 0US), 0, 0)
        Return Dane.ToArray
    End Function

    Public Sub Tabela(kolumny As List(Of Kolumna), wiersze As List(Of Object()))
        Dane.WriteByte(&H81)
        Pisz(BitConverter.GetBytes(CUShort(kolumny.Count)))
        For Each k In kolumny
            Pisz(New Byte() {0, 0, 0, 0, 1, 0})
            Select Case k.Typ
                Case "INT" : Pisz(New Byte() {&H26, 4})
                Case "BIGINT" : Pisz(New Byte() {&H26, 8})
                Case "BIT" : Pisz(New Byte() {&H68, 1})
                Case "FLOAT" : Pisz(New Byte() {&H6D, 8})
                Case "DATETIME" : Pisz(New Byte() {&H6F, 8})
                Case "DECIMAL" : Pisz(New Byte() {&H6A, 17, 38, CByte(k.Skala)})
                ' Every other type, char and text among them, is sent as nvarchar(max), not with
                ' the length the column declares.
                Case Else : Pisz(New Byte() {&HE7, &HFF, &HFF, 9, 4, &HD0, 0, &H34})
            End Select
            PiszTekst(k.Nazwa)
        Next
        For Each w In wiersze
            Dane.WriteByte(&HD1)
            For i = 0 To kolumny.Count - 1
                Wartosc(kolumny(i), w(i))
            Next
        Next
    End Sub

    Private Sub Wartosc(k As Kolumna, v As Object)
        Dim pusta = v Is Nothing OrElse IsDBNull(v)
        Select Case k.Typ
            Case "INT", "BIGINT", "BIT", "FLOAT", "DATETIME", "DECIMAL"
                If pusta Then Dane.WriteByte(0) : Return
        End Select
        Select Case k.Typ
            Case "INT" : Dane.WriteByte(4) : Pisz(BitConverter.GetBytes(Convert.ToInt32(v)))
            Case "BIGINT" : Dane.WriteByte(8) : Pisz(BitConverter.GetBytes(Convert.ToInt64(v)))
            Case "BIT" : Pisz(New Byte() {1, CByte(If(Convert.ToBoolean(v), 1, 0))})
            Case "FLOAT" : Dane.WriteByte(8) : Pisz(BitConverter.GetBytes(Convert.ToDouble(v)))
            Case "DATETIME"
                Dim d = CDate(v)
                Dim dni = (d.Date - New Date(1900, 1, 1)).Days
                Dim tyki = CUInt(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3))
                Dane.WriteByte(8) : Pisz(BitConverter.GetBytes(dni)) : Pisz(BitConverter.GetBytes(tyki))
            Case "DECIMAL"
                Dim d = Math.Round(Convert.ToDecimal(v), k.Skala, MidpointRounding.AwayFromZero)
                Dim calkowita = Decimal.Truncate(Math.Abs(d) * CDec(10 ^ k.Skala))
                Dim bity = Decimal.GetBits(calkowita)
                Dane.WriteByte(17) : Dane.WriteByte(CByte(If(d < 0, 0, 1)))
                For j = 0 To 2 : Pisz(BitConverter.GetBytes(bity(j))) : Next
                Pisz(BitConverter.GetBytes(0))
            Case Else
                If pusta Then Pisz(BitConverter.GetBytes(ULong.MaxValue)) : Return
                Dim b = Encoding.Unicode.GetBytes(Convert.ToString(v, Globalization.CultureInfo.InvariantCulture))
                Pisz(BitConverter.GetBytes(CULng(b.Length)))
                If b.Length > 0 Then Pisz(BitConverter.GetBytes(b.Length)) : Pisz(b)
                Pisz(BitConverter.GetBytes(0))
        End Select
    End Sub
End Class

Class Kolumna
    Public Nazwa As String
    Public Typ As String
    Public Skala As Integer
End Class
