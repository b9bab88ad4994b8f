' Stand-in for the ACE OLE DB provider (Microsoft.ACE.OLEDB.12.0, Windows only) that BelroVio
' reaches through System.Data.OleDb for Excel sheets. Compiled into BelroVio, so these types win
' over the framework's. The sheet is read with ExcelDataReader (its first row names the columns),
' put into an in-memory SQLite table, and the SELECT is run there.
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports ExcelDataReader
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Friend ReadOnly Plik As String

        Public Sub New(ByVal connectionString As String)
            Plik = Regex.Match(connectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value
        End Sub

        Public Sub Open()
            If Not IO.File.Exists(Plik) Then Throw New IO.FileNotFoundException("Nie znaleziono pliku " & Plik, Plik)
        End Sub

        ''' <summary>
        ''' Close does nothing here, unlike the framework's OleDbConnection.Close, which releases
        ''' the open provider connection.
        ''' </summary>
        Public Sub Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Friend ReadOnly Tekst As String
        Friend ReadOnly Polaczenie As OleDbConnection

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            Tekst = cmdText
            Polaczenie = connection
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable

        Private ReadOnly Polecenie As OleDbCommand

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Polecenie = selectCommand
        End Sub

        ''' <summary>Runs the SELECT over the sheet it names and fills the table by column name.</summary>
        Public Function Fill(ByVal dataTable As DataTable) As Integer
            ' Fill reopens and rereads the whole workbook on each call, whether or not Open ran,
            ' while the framework's adapter runs the command over the provider connection and
            ' opens that connection itself only if it is closed.
            Dim arkusz = Regex.Match(Polecenie.Tekst, "FROM\s+\[([^\]]+)\$\]", RegexOptions.IgnoreCase).Groups(1).Value
            Using baza As New SqliteConnection("Data Source=:memory:")
                baza.Open()
                Using strumien = IO.File.OpenRead(Polecenie.Polaczenie.Plik), czytnik = ExcelReaderFactory.CreateReader(strumien)
                    While Not String.Equals(czytnik.Name, arkusz, StringComparison.OrdinalIgnoreCase)
                        If Not czytnik.NextResult() Then Throw New ArgumentException("Brak arkusza " & arkusz & "$")
                    End While
                    czytnik.Read()
                    Dim kolumny = Enumerable.Range(0, czytnik.FieldCount).Select(Function(i) Convert.ToString(czytnik.GetValue(i))).ToList
                    Polecenie_SQL(baza, "CREATE TABLE arkusz (" & String.Join(", ", kolumny.Select(Function(k) "[" & k & "]")) & ")", Nothing)
                    Dim wstaw = "INSERT INTO arkusz VALUES (" & String.Join(", ", kolumny.Select(Function(k, i) "@p" & i)) & ")"
                    While czytnik.Read()
                        Polecenie_SQL(baza, wstaw, Enumerable.Range(0, kolumny.Count).Select(Function(i) czytnik.GetValue(i)).ToArray)
                    End While
                End Using
                Dim sql = Regex.Replace(Polecenie.Tekst, "\[[^\]]+\$\]", "arkusz")
                Using da As New SqliteDataAdapter(sql, baza)
                    Return da.Fill(dataTable)
                End Using
            End Using
        End Function

        Private Shared Sub Polecenie_SQL(ByVal baza As SqliteConnection, ByVal sql As String, ByVal wartosci As Object())
            Using cmd As New SqliteCommand(sql, baza)
                If wartosci IsNot Nothing Then
                    For i = 0 To wartosci.Length - 1
                        cmd.Parameters.AddWithValue("@p" & i, If(wartosci(i), DBNull.Value))
                    Next
                End If
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
