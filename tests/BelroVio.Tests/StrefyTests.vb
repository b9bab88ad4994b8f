''' <summary>
''' Tests the zones tab. A number range entered in the zone dialog becomes one zone per number,
''' coded S plus five digits and listed newest first. The tests then check per-zone piece counts,
''' filtering, editing, deleting and copying against the INWS table. Nowe_Strefy gives most tests an
''' inventory with zones S00003 to S00007.
''' </summary>
Public Class StrefyTests
    Private Function Strefy() As List(Of String)
        Return Kolumna(Form1.DGV_Lista_Stref, "DGV_Lista_Stref_EAN")
    End Function

    ''' <summary>
    ''' When a rejection message is expected, it is answered, the save is waited on and the dialog
    ''' is closed by the test. Only then is the Dodaj click waited on.
    ''' </summary>
    Private Sub Dodaj_Zakres(ByVal od As String, ByVal do_ As String, Optional ByVal komunikat As String = Nothing)
        Dim c = Zacznij(Sub() Form1.Button_Dodaj.PerformClick())
        Dim okno = Otwarte(Of Form_Strefy)()
        UI(Sub()
               okno.TextBox_od.Text = od
               okno.TextBox_do.Text = do_
               okno.TextBox_Opis.Text = "Regał"
           End Sub)
        Dim z = Zacznij(Sub() okno.Button_Zapisz.PerformClick())
        If komunikat IsNot Nothing Then
            Assert.Equal(komunikat, Odpowiedz())
            z.Czekaj()
            UI(Sub() okno.Button_Zamknij.PerformClick())
        End If
        c.Czekaj()
    End Sub

    Private Function Nowe_Strefy(ByVal firma As String) As Integer
        Dim kod = Nowa_Inwentaryzacja(firma)
        Zakladka(3)
        Dodaj_Zakres("3", "7")
        Return kod
    End Function

    <Fact>
    Public Sub Zakres_stref_dodaje_strefe_na_numer_a_nachodzacy_jest_odrzucony()
        Nowa_Inwentaryzacja("Strefy zakres")
        Zakladka(3)
        Dodaj_Zakres("3", "12")
        ' The range 3 to 12 yields ten zones, listed from S00012 down to S00003.
        Assert.Equal(Enumerable.Range(3, 10).Reverse.Select(Function(i) "S" & i.ToString("00000")), Strefy())
        ' 10 to 14 overlaps the existing range, so nothing is added.
        Dodaj_Zakres("10", "14", "Numery zawierają się w innej strefie!")
        Assert.Equal(10, Strefy.Count)
        Dodaj_Zakres("20", "15", "Numer do nie może być mniejszy niż numer od!")
        Dodaj_Zakres("", "15", "Podaj numer od i numer do!")
        Assert.Equal(10, Strefy.Count)
    End Sub

    <Fact>
    Public Sub Lista_stref_pokazuje_policzone_sztuki_i_filtruje_tekstem_wyrazeniem_i_wierszem_filtru()
        Dim kod = Nowe_Strefy("Strefy lista")
        UI(Sub() Tabela_Insert("INWE", "INWE_INW_Kod, INWE_KOD1, INWE_Ilosc, INWE_Strefa", kod & ",'590',2.5,'S00004'", "INWE_ID", "INWE_ID", False))
        UI(Sub() Tabela_Insert("INWE", "INWE_INW_Kod, INWE_KOD1, INWE_Ilosc, INWE_Strefa", kod & ",'591',3,'S00004'", "INWE_ID", "INWE_ID", False))
        Klik(Form1.Button_Odswiez)
        Dim ile = Kolumna(Form1.DGV_Lista_Stref, "DGV_Lista_Stref_ile")
        ' S00004 has 2.5 + 3 = 5.5 pieces scanned; S00005 has none.
        Assert.Equal(5.5, CDbl(ile(Strefy.IndexOf("S00004"))))
        Assert.Equal(0, CDbl(ile(Strefy.IndexOf("S00005"))))

        Filtruj("00006")
        Assert.Equal({"S00006"}, Strefy())
        ' Expression filter: only S00004 has pieces, and S00007 matches by code.
        Filtruj("@@SZTUK > 0 or @@kod = 'S00007'")
        Assert.Equal({"S00007", "S00004"}, Strefy())
        UI(Sub()
               Form1.Button_FiltrujKsuj.PerformClick()
               Form1.footer_DGV_Lista_Stref.Rows(0).Cells("DGV_Lista_Stref_EAN").Value = "0005"
               Form1.Button_Odswiez.PerformClick()
           End Sub)
        Assert.Equal({"S00005"}, Strefy())

        UI(Sub() Form1.footer_DGV_Lista_Stref.JK_DGV_Header_Footer_Wyczysc())
        Dim c = Zacznij(Sub()
                            Form1.TextBox_Filtruj.Text = "@@KOD ="
                            Form1.Button_Filtruj.PerformClick()
                        End Sub)
        ' A malformed expression raises an SQL filter error and leaves the grid empty. The filter
        ' is cleared at the end for later tests.
        Assert.StartsWith("Błąd filtru SQL!", Odpowiedz())
        c.Czekaj()
        Assert.Empty(Strefy())
        Klik(Form1.Button_FiltrujKsuj)
    End Sub

    <Fact>
    Public Sub Edycja_strefy_zmienia_opis_w_nowym_wierszu()
        Dim kod = Nowe_Strefy("Strefy edycja")
        Zaznacz(Form1.DGV_Lista_Stref, Strefy.IndexOf("S00005"))
        Dim c = Zacznij(Sub() Form1.Button_Edytuj.PerformClick())
        Dim okno = Otwarte(Of Form_Strefy)()
        UI(Sub()
               okno.TextBox_Opis.Text = "Zaplecze"
               okno.Button_Zapisz.PerformClick()
           End Sub)
        c.Czekaj()
        Dim wiersze = Tabela("INWS_Opis, INWS_Archiwalny", "INWS", "INWS_INW_Kod = " & kod & " and INWS_KodStrefy = 'S00005' order by INWS_ID")
        ' The edit archives the old row and adds a new one, so S00005 has two rows in ID order.
        Assert.Equal({"Regał", "Zaplecze"}, wiersze.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
        Assert.True(CBool(wiersze.Rows(0)(1)))
    End Sub

    <Fact>
    Public Sub Usuwanie_stref_jednej_calkowicie_zaznaczonych_i_wszystkich()
        Dim kod = Nowe_Strefy("Strefy usuwanie")
        Dim aktywne = Function() Tabela("INWS_KodStrefy", "INWS", "INWS_INW_Kod = " & kod & " and INWS_Archiwalny = 0 order by INWS_KodStrefy").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToList

        Zaznacz(Form1.DGV_Lista_Stref, Strefy.IndexOf("S00003"))
        Klik(Form1.Button_Usun)
        ' A plain delete drops S00003 from the active rows.
        Assert.Equal({"S00004", "S00005", "S00006", "S00007"}, aktywne())

        Zaznacz(Form1.DGV_Lista_Stref, Strefy.IndexOf("S00004"))
        UI(Sub() Form1.TSMI_UsunOpcjeCalkowicie.PerformClick())
        ' A full delete leaves no row for the zone, archived or not.
        Assert.Equal(0, Tabela("INWS_ID", "INWS", "INWS_INW_Kod = " & kod & " and INWS_KodStrefy = 'S00004'").Rows.Count)

        Klik(Form1.Button_checkall)
        Klik(Form1.Button_uncheckall)
        UI(Sub()
               For Each w As DataGridViewRow In Form1.DGV_Lista_Stref.Rows
                   Assert.False(CBool(w.Cells("DGV_Lista_Stref_Check").Value))
               Next
           End Sub)
        Klik_Komorke(Form1.DGV_Lista_Stref, "DGV_Lista_Stref_Check", Strefy.IndexOf("S00005"))
        UI(Sub() Form1.TSMI_UsunOpcjeZaznaczone.PerformClick())
        ' S00005 is removed. S00003 and S00004 were already gone, leaving 6 and 7.
        Assert.Equal({"S00006", "S00007"}, aktywne())

        UI(Sub() Form1.TSMI_UsunOpcjeWszystkie.PerformClick())
        Assert.Empty(aktywne())
    End Sub

    <Fact>
    Public Sub Kopiowanie_stref_z_innej_inwentaryzacji()
        Dim zrodlo = Nowe_Strefy("Strefy źródło")
        Dim kod = Nowa_Inwentaryzacja("Strefy cel")
        Zakladka(3)
        Kopiuj_Z(zrodlo)
        ' All five source zones are copied with the same codes.
        Assert.Equal(Enumerable.Range(3, 5).Reverse.Select(Function(i) "S" & i.ToString("00000")), Strefy())
        Assert.Equal(5, Tabela("INWS_ID", "INWS", "INWS_INW_Kod = " & kod).Rows.Count)
    End Sub
End Class
