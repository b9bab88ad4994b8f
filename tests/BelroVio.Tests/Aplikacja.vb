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
    Public Zakladka_Startowa As String

    Private ReadOnly Blokada As New Object

    Private Sub Start()
        SyncLock Blokada
            Uruchom()
        End SyncLock
    End Sub

    Private Sub Uruchom()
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
                                    AddHandler Application.ThreadException, Sub(z, e) Bledy.Add(e.Exception)
                                    Form1 = BelroVio.My.MyProject.Forms.Form1
                                    Form1.Show()
                                    Zakladka_Startowa = Form1.TabControl1.SelectedTab.Text
                                    gotowe.Set()
                                    Application.Run(Form1)
                                End Sub) With {.IsBackground = True}
        watek.SetApartmentState(ApartmentState.STA)
        watek.Start()
        gotowe.WaitOne()
    End Sub

    Public Sub UI(ByVal akcja As Action)
        UI(Function()
               akcja()
               Return True
           End Function)
    End Sub

    ''' <summary>Runs on the UI thread and waits at most a minute (a window left open would block it).</summary>
    Public Function UI(Of T)(ByVal f As Func(Of T)) As T
        Start()
        If Not Form1.InvokeRequired Then Return f()
        Dim blad As Exception = Nothing
        Dim wynik = Form1.BeginInvoke(Function()
                                          Try
                                              Return f()
                                          Catch ex As Exception
                                              blad = ex
                                              Return Nothing
                                          End Try
                                      End Function)
        Assert.True(wynik.AsyncWaitHandle.WaitOne(60000), "okno programu czeka na odpowiedź")
        Dim w = Form1.EndInvoke(wynik)
        If blad IsNot Nothing Then Throw New Exception(blad.Message, blad)
        Sprawdz_Bledy()
        Return DirectCast(w, T)
    End Function

    ''' <summary>An exception that the program's UI thread met outside the test's own calls.</summary>
    Public ReadOnly Bledy As New List(Of Exception)

    Friend Sub Sprawdz_Bledy()
        If Bledy.Count = 0 Then Return
        Dim ex = Bledy(0)
        Bledy.Clear()
        Throw New Exception("Błąd w programie: " & ex.Message, ex)
    End Sub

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
            Sprawdz_Bledy()
        End Sub
    End Class

    ''' <summary>The open window of this type, waited for.</summary>
    Public Function Otwarte(Of T As Form)(Optional ByVal warunek As Func(Of T, Boolean) = Nothing) As T
        For i = 1 To 1200
            Dim f = UI(Function() Application.OpenForms.OfType(Of T).LastOrDefault(Function(x) x.Visible AndAlso (warunek Is Nothing OrElse warunek(x))))
            If f IsNot Nothing Then Return f
            Thread.Sleep(50)
        Next
        Throw New TimeoutException("Brak okna " & GetType(T).Name)
    End Function

    ''' <summary>Answers the message window with button 1 or 2 and gives its text.</summary>
    Public Function Odpowiedz(Optional ByVal przycisk As Integer = 1) As String
        Dim k = Otwarte(Of Form_Komunikat)()
        Return UI(Function()
                      Dim tekst = k.Label_Tekst.Text
                      If przycisk = 1 Then k.Button1.PerformClick() Else k.Button2.PerformClick()
                      Return tekst
                  End Function)
    End Function

    ''' <summary>Picks a file in the open file dialog, as a user types its path and confirms.</summary>
    Public Sub Wybierz_Plik(ByVal plik As String)
        Dim f = Otwarte(Of Form)(Function(x) x.GetType.Name = "DialogForm")
        UI(Sub()
               f.Controls.OfType(Of ComboBox).First(Function(c) c.GetType Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = plik
               f.Controls.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
           End Sub)
    End Sub

    ''' <summary>Clicks a button as a user; a click that opens windows goes through Zacznij.</summary>
    Public Sub Klik(ByVal przycisk As Button)
        UI(Sub() przycisk.PerformClick())
    End Sub

    ''' <summary>A new stock-take of this firm, selected in the list on tab 0; gives its code.</summary>
    Public Function Nowa_Inwentaryzacja(ByVal firma As String, Optional ByVal status As String = "Nowa (nie rozpoczęta)") As Integer
        For i = 1 To 5
            Dim zostalo = UI(Function()
                                 Dim okna = Application.OpenForms.Cast(Of Form).Where(Function(f) f IsNot Form1 AndAlso f.Visible).ToList
                                 okna.ForEach(Sub(f) If TypeOf f Is JK_Progres Then f.Hide() Else f.Close())
                                 Return okna.Count
                             End Function)
            If zostalo = 0 Then Exit For
            Thread.Sleep(100)
        Next
        Dim kod = UI(Function() CInt(JK_Null(Tabela_Select("max(INW_Kod)", "INW", "", "", False).Rows(0)(0), 0)) + 1)
        UI(Sub() Tabela_Insert("INW", "INW_Kod, INW_Firma, INW_Adres, INW_DataRozp, INW_STATUS, INW_DataZak, INW_Archiwalny", kod & ",'" & firma & "','Adres','2026-01-01','" & status & "','2026-01-02',0", "INW_ID", "INW_ID", False))
        Wybierz_Inwentaryzacje(kod)
        Return kod
    End Function

    Public Sub Wybierz_Inwentaryzacje(ByVal kod As Integer)
        Zakladka(0)
        UI(Sub()
               Form1.CheckBox_TOP100.Checked = False
               Form1.TextBox_Filtruj.Text = ""
               Form1.Button_Odswiez.PerformClick()
               Dim wiersz = Form1.DGV_Lista_INW.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("DGV_Lista_INW_Kod").Value) = kod AndAlso Not CBool(r.Cells("DGV_Lista_INW_Archiwalny").Value))
               Form1.DGV_Lista_INW.CurrentCell = wiersz.Cells("DGV_Lista_INW_Firma")
           End Sub)
    End Sub

    ''' <summary>The values of one column of a grid, as shown.</summary>
    Public Function Kolumna(ByVal dgv As DataGridView, ByVal nazwa As String) As List(Of String)
        Return UI(Function() dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) Convert.ToString(r.Cells(nazwa).Value)).ToList)
    End Function

    ''' <summary>A click on a cell, as the grid reports it to its handlers.</summary>
    Public Sub Klik_Komorke(ByVal dgv As DataGridView, ByVal kolumna As String, ByVal wiersz As Integer)
        UI(Sub() GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dgv, {New DataGridViewCellEventArgs(dgv.Columns(kolumna).Index, wiersz)}))
    End Sub

    ''' <summary>Makes row i of the grid the current one, as a user's click.</summary>
    Public Sub Zaznacz(ByVal dgv As DataGridView, ByVal i As Integer)
        UI(Sub() dgv.CurrentCell = dgv.Rows(i).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible))
    End Sub

    ''' <summary>Types the text in the filter box and clicks Filtruj.</summary>
    Public Sub Filtruj(ByVal tekst As String)
        UI(Sub()
               Form1.TextBox_Filtruj.Text = tekst
               Form1.Button_Filtruj.PerformClick()
           End Sub)
    End Sub

    Public Sub Zakladka(ByVal indeks As Integer)
        UI(Sub()
               Form1.TabControl1.Focus()
               Form1.TabControl1.SelectedIndex = indeks
               Form1.Button_Odswiez.PerformClick()
           End Sub)
    End Sub

    Public Function Tabela(ByVal sql_select As String, ByVal sql_from As String, ByVal sql_where As String) As DataTable
        Return UI(Function() Tabela_Select(sql_select, sql_from, sql_where, "", False))
    End Function

    ''' <summary>Copies the rows of the current tab from another stock-take (Form_Kopiuj).</summary>
    Public Sub Kopiuj_Z(ByVal zrodlo As Integer)
        Dim c = Zacznij(Sub() Form1.Button_Kopiuj.PerformClick())
        Dim okno = Otwarte(Of Form_Kopiuj)()
        UI(Sub()
               Dim w = okno.DGV_Lista_INW.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("DGV_Lista_INW_Kod").Value) = zrodlo)
               okno.DGV_Lista_INW.CurrentCell = w.Cells("DGV_Lista_INW_Firma")
               okno.Button_Kopiuj.PerformClick()
           End Sub)
        c.Czekaj()
    End Sub
End Module
