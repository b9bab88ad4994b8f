''' <summary>
''' Tests an inventory's people tab: the per-person scan summary and its footer filter, and adding,
''' editing and deleting people through Form_Osoby. It also covers import from an OSOBY sheet,
''' export of the list for collectors, and copying people from another inventory. Skan and Osoba
''' insert rows straight into INWE and INWO, and Zapisz_Osobe fills and saves the person window.
''' </summary>
Public Class OsobyTests
    Private Sub Skan(ByVal kod As Integer, ByVal osoba As String, ByVal strefa As String, ByVal czas As String)
        UI(Sub() Tabela_Insert("INWE", "INWE_INW_Kod, INWE_KOD1, INWE_Ilosc, INWE_Strefa, INWE_Osoba, INWE_czas", kod & ",'590',1,'" & strefa & "','" & osoba & "','" & czas & "'", "INWE_ID", "INWE_ID", False))
    End Sub

    Private Sub Osoba(ByVal kod As Integer, ByVal nazwisko As String)
        ' The document number is D- plus the surname, e.g. D-Lis, which the export test expects
        ' back in its file.
        UI(Sub() Tabela_Insert("INWO", "INWO_INW_Kod, INWO_Nazwisko, INWO_NrDok", kod & ",'" & nazwisko & "','D-" & nazwisko & "'", "INWO_ID", "INWO_ID", False))
    End Sub

    <Fact>
    Public Sub Lista_osob_pokazuje_skany_osoby_i_osobe_jeszcze_bez_skanow()
        Dim kod = Nowa_Inwentaryzacja("Osoby lista")
        Osoba(kod, "Nowak")
        Osoba(kod, "Kowal")
        Skan(kod, "Nowak", "S00001", "2026-03-01 08:00:00")
        Skan(kod, "Nowak", "S00001", "2026-03-01 09:00:00")
        Skan(kod, "Nowak", "S00002", "2026-03-01 10:30:00")
        Skan(kod, "Nowak", "S00002", "2026-03-01 10:40:00")
        Skan(kod, "Kowal", "S00003", "2026-03-01 11:00:00")
        ' Kowal's only scan is archived, so Kowal is listed with 0 scans and 0 zones, while Nowak
        ' has 4 scans in 2 zones; the expected average of 2.0 equals 4 divided by 2.
        UI(Sub() Tabela_WykonajPolecenie("update INWE set INWE_Archiwalny = 1 where INWE_Osoba = 'Kowal'", False))
        Zakladka(4)
        Assert.Equal({"Kowal", "Nowak"}, Kolumna(Form1.DGV_Lista_Osob, "DGV_Lista_Osob_Nazwisko"))
        Assert.Equal({"0", "4"}, Kolumna(Form1.DGV_Lista_Osob, "DGV_Lista_Osob_skanow"))
        Assert.Equal({"0", "2"}, Kolumna(Form1.DGV_Lista_Osob, "DGV_Lista_Osob_stref"))
        Assert.StartsWith("2026-03-01 08:00", Kolumna(Form1.DGV_Lista_Osob, "DGV_Lista_Osob_OD")(1))
        Assert.StartsWith("2026-03-01 10:40", Kolumna(Form1.DGV_Lista_Osob, "DGV_Lista_Osob_do")(1))
        Assert.Equal(2.0, CDbl(Kolumna(Form1.DGV_Lista_Osob, "DGV_Lista_Osob_srednia")(1)))
        UI(Sub()
               ' The footer value Nowa keeps only Nowak. The footer is cleared in the same call
               ' after the refresh, yet the list is still expected to show only Nowak.
               Form1.footer_DGV_Lista_Osob.Rows(0).Cells("DGV_Lista_Osob_Nazwisko").Value = "Nowa"
               Form1.Button_Odswiez.PerformClick()
               Form1.footer_DGV_Lista_Osob.JK_DGV_Header_Footer_Wyczysc()
           End Sub)
        Assert.Equal({"Nowak"}, Kolumna(Form1.DGV_Lista_Osob, "DGV_Lista_Osob_Nazwisko"))
    End Sub

    Private Sub Zapisz_Osobe(ByVal przycisk As Button, ByVal nazwisko As String, ByVal dokument As String)
        Dim c = Zacznij(Sub() przycisk.PerformClick())
        Dim okno = Otwarte(Of Form_Osoby)()
        UI(Sub()
               okno.TextBox_Nazwisko.Text = nazwisko
               okno.TextBox_Dokument.Text = dokument
               okno.Button_Zapisz.PerformClick()
           End Sub)
        c.Czekaj()
    End Sub

    <Fact>
    Public Sub Dodanie_edycja_i_usuwanie_osoby()
        Dim kod = Nowa_Inwentaryzacja("Osoby edycja")
        Zakladka(4)
        Zapisz_Osobe(Form1.Button_Dodaj, "Wiśniewska", "AB1")
        Assert.Equal({"Wiśniewska"}, Kolumna(Form1.DGV_Lista_Osob, "DGV_Lista_Osob_Nazwisko"))
        Zaznacz(Form1.DGV_Lista_Osob, 0)
        Zapisz_Osobe(Form1.Button_Edytuj, "Wiśniewska-Nowak", "AB2")
        Assert.Equal({"AB2"}, Kolumna(Form1.DGV_Lista_Osob, "DGV_Lista_Osob_Dokument"))
        ' The edit leaves the old row archived with AB1 beside the new AB2 row.
        Assert.Equal(1, Tabela("INWO_ID", "INWO", "INWO_INW_Kod = " & kod & " and INWO_Archiwalny = 1 and INWO_NrDok = 'AB1'").Rows.Count)
        Zaznacz(Form1.DGV_Lista_Osob, 0)
        Klik(Form1.Button_Usun)
        Assert.Empty(Kolumna(Form1.DGV_Lista_Osob, "DGV_Lista_Osob_Nazwisko"))
        UI(Sub() Form1.CheckBox_Archiwalne.Checked = True)
        Zaznacz(Form1.DGV_Lista_Osob, 0)
        UI(Sub() Form1.TSMI_UsunOpcjeCalkowicie.PerformClick())
        UI(Sub() Form1.CheckBox_Archiwalne.Checked = False)
        ' Of the two rows left by the edit, the full removal of the first row in the archived view
        ' erases one, so one remains.
        Assert.Equal(1, Tabela("INWO_ID", "INWO", "INWO_INW_Kod = " & kod).Rows.Count)
    End Sub

    <Fact>
    Public Sub Import_osob_z_arkusza_OSOBY()
        Dim kod = Nowa_Inwentaryzacja("Osoby import")
        ' A blank row sits before Po pustym, and only the two rows above it are expected, so
        ' reading ends at the first blank row. The list then shows Mazur before Zielińska, with
        ' their documents in the same order.
        Dim xlsx = Arkusz("osoby.xlsx", "OSOBY", {"NAZWISKO", "DOKUMENT"}, {"Zielińska", "X1"}, {"Mazur", "X2"}, {"", ""}, {"Po pustym", "X3"})
        Zakladka(4)
        Dim c = Zacznij(Sub() Form1.Button_Import.PerformClick())
        Wybierz_Plik(xlsx)
        c.Czekaj()
        Klik(Form1.Button_Odswiez)
        Assert.Equal({"Mazur", "Zielińska"}, Kolumna(Form1.DGV_Lista_Osob, "DGV_Lista_Osob_Nazwisko"))
        Assert.Equal({"X2", "X1"}, Kolumna(Form1.DGV_Lista_Osob, "DGV_Lista_Osob_Dokument"))
    End Sub

    <Fact>
    Public Sub Eksport_listy_osob_dla_kolektorow()
        Dim kod = Nowa_Inwentaryzacja("Osoby eksport")
        Osoba(kod, "Lis")
        Osoba(kod, "Wilk")
        Zakladka(4)
        Dim c = Zacznij(Sub() Form1.Button_Eksport.PerformClick())
        Assert.StartsWith("Plik z listą osób (inwentaryzacji " & kod & ")", Odpowiedz())
        c.Czekaj()
        ' Each line is code#surname#document, one per person.
        Assert.Equal({kod & "#Lis#D-Lis", kod & "#Wilk#D-Wilk"}, Najnowszy("kolektory", "Lista_osób_" & kod & "_*.txt"))
    End Sub

    <Fact>
    Public Sub Kopiowanie_osob_z_innej_inwentaryzacji()
        Dim zrodlo = Nowa_Inwentaryzacja("Osoby źródło")
        Osoba(zrodlo, "Sowa")
        Nowa_Inwentaryzacja("Osoby cel")
        Zakladka(4)
        Kopiuj_Z(zrodlo)
        Assert.Equal({"Sowa"}, Kolumna(Form1.DGV_Lista_Osob, "DGV_Lista_Osob_Nazwisko"))
    End Sub
End Class
