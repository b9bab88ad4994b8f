Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program as a user has it: Form1 made as the program makes it (My.Forms), on a UI thread of
''' its own, against the SQL Server stand-in whose port the test command gives in SQL_PORT. Each
''' test acts on it as a user: tabs, buttons, dialogs and their answers.
''' </summary>
Public Module Aplikacja
    Public Form1 As BelroVio.Form1
    Public Katalog As String

    Private Sub Start()
        If Form1 IsNot Nothing Then Return
        Katalog = Path.Combine(Path.GetTempPath(), "belrovio" & DateTime.Now.Ticks)
        For Each f In {"kopie", "wyniki", "kolektory", "pliki"}
            Directory.CreateDirectory(Path.Combine(Katalog, f))
        Next
        Rejestr_Zapisz("Serwer", "127.0.0.1," & Environment.GetEnvironmentVariable("SQL_PORT"))
        Rejestr_Zapisz("Ścieżka do folderu kopii zapasowych", Path.Combine(Katalog, "kopie"))
        Rejestr_Zapisz("Ścieżka do folderu plików wynikowych inwentaryzacji", Path.Combine(Katalog, "wyniki"))
        Rejestr_Zapisz("Ścieżka do folderu plików dla kolektorów", Path.Combine(Katalog, "kolektory"))
        Dim gotowe As New ManualResetEvent(False)
        Dim watek As New Thread(Sub()
                                    Form1 = BelroVio.My.MyProject.Forms.Form1
                                    Form1.Show()
                                    gotowe.Set()
                                    Application.Run(Form1)
                                End Sub) With {.IsBackground = True}
        watek.SetApartmentState(ApartmentState.STA)
        watek.Start()
        gotowe.WaitOne()
    End Sub

    Public Sub UI(ByVal akcja As Action)
        Start()
        Form1.Invoke(akcja)
    End Sub

    Public Function UI(Of T)(ByVal f As Func(Of T)) As T
        Start()
        Return DirectCast(Form1.Invoke(f), T)
    End Function

    ''' <summary>Starts what a user does that opens windows; the returned Czynnosc waits for its end.</summary>
    Public Function Zacznij(ByVal akcja As Action) As Czynnosc
        Start()
        Dim c As New Czynnosc
        Form1.BeginInvoke(Sub()
                              Try
                                  akcja()
                              Catch ex As Exception
                                  c.Blad = ex
                              End Try
                              c.Koniec.Set()
                          End Sub)
        Return c
    End Function

    Public Class Czynnosc
        Public ReadOnly Koniec As New ManualResetEvent(False)
        Public Blad As Exception

        Public Sub Czekaj()
            Assert.True(Koniec.WaitOne(60000), "czynność nie skończyła się")
            If Blad IsNot Nothing Then Throw New Exception("Błąd czynności", Blad)
        End Sub
    End Class

    ''' <summary>The open window of this type, waited for.</summary>
    Public Function Okno(Of T As Form)() As T
        For i = 1 To 600
            Dim f = UI(Function() Application.OpenForms.OfType(Of T).LastOrDefault(Function(x) x.Visible))
            If f IsNot Nothing Then Return f
            Thread.Sleep(50)
        Next
        Throw New TimeoutException("Brak okna " & GetType(T).Name)
    End Function

    ''' <summary>Answers the message window with button 1 or 2 and gives its text.</summary>
    Public Function Odpowiedz(Optional ByVal przycisk As Integer = 1) As String
        Dim k = Okno(Of Form_Komunikat)()
        Return UI(Function()
                      Dim tekst = k.Label_Tekst.Text
                      If przycisk = 1 Then k.Button1.PerformClick() Else k.Button2.PerformClick()
                      Return tekst
                  End Function)
    End Function

    ''' <summary>Picks a file in the open file dialog, as a user types its path and confirms.</summary>
    Public Sub Wybierz_Plik(ByVal plik As String)
        Dim f = Okno(Of Form)()
        UI(Sub()
               Dim nazwa = f.Controls.Find("fileNameComboBox", True)
               Dim pola = f.GetType.GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
               Throw New Exception(f.GetType.FullName & ": " & String.Join(",", pola.Select(Function(p) p.Name & ":" & p.FieldType.Name)))
           End Sub)
    End Sub

    Public Sub Zakladka(ByVal indeks As Integer)
        UI(Sub()
               Form1.TabControl1.Focus()
               Form1.TabControl1.SelectedIndex = indeks
           End Sub)
    End Sub

    Public Function Tabela(ByVal sql_select As String, ByVal sql_from As String, ByVal sql_where As String) As DataTable
        Return UI(Function() Tabela_Select(sql_select, sql_from, sql_where, "", False))
    End Function
End Module
