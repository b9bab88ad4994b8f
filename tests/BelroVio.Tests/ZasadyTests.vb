''' <summary>
''' Covers business rules. One test checks how the RP export distributes scanned quantities over
''' master deliveries and explains each change in the control file. The other checks how an
''' inventory's status (closed, in progress or archived) enables or disables the tab buttons.
''' </summary>
Public Class ZasadyTests
    <Fact>
    Public Sub Wynik_RP_dla_MsSQL_zmniejsza_zeruje_i_dopisuje_nadwyzke_do_najnowszej_dostawy()
        Dim kod = Nowa_Inwentaryzacja("Wynik RP rozkład")
        UI(Sub()
               ' Each value list is KOD1, quantity, date and delivery ID; every row shares product
               ' ID 7.
               For Each m In {"'A1',4,'2026-02-01',41", "'A1',3,'2026-01-01',42", "'B1',-5,'2026-03-01',51", "'B1',4,'2026-02-01',52", "'B1',3,'2026-01-01',53"}
                   Tabela_Insert("INWM", "INWM_INW_Kod, INWM_KOD1, INWM_Ilosc, INWM_DATA, INWM__ID, INWM__ID_TOWARU_wynik", kod & "," & m & ",7", "INWM_ID", "INWM_ID", False)
               Next
               Tabela_Insert("INWE", "INWE_INW_Kod, INWE_KOD1, INWE_Ilosc", kod & ",'A1',5", "INWE_ID", "INWE_ID", False)
               Tabela_Insert("INWE", "INWE_INW_Kod, INWE_KOD1, INWE_Ilosc", kod & ",'B1',5", "INWE_ID", "INWE_ID", False)
               Zapisz_INWC("Rodzaj danych MASTER", "Plik RP....")
               Rejestr_Zapisz("Plik wynikowy: 1 - MsSQL, 2 - Firebird", "1")
           End Sub)
        Zakladka(6)
        Dim c = Zacznij(Sub() Form1.Button_Eksport.PerformClick())
        Odpowiedz()
        c.Czekaj()
        ' Restored right after the export, so later tests get setting 2 even if an assertion below
        ' fails.
        UI(Sub() Rejestr_Zapisz("Plik wynikowy: 1 - MsSQL, 2 - Firebird", "2"))
        Dim kontrolny = Najnowszy("wyniki", "Inw_" & kod & "_*_kontrolny.txt").Where(Function(l) l.Contains("UPDATE BUFR")).Select(Function(l) l.Trim).ToList
        ' Trace: A1, scanned 5, fills 41 with 4 and cuts 42 from 3 to 1. B1, scanned 5, puts 4 on
        ' 52 and zeroes 53. The leftover 1 is then added to 52, giving 5.0000, while 51, with -5,
        ' gets no line.
        Assert.Equal({"UPDATE BUFR SET ILFAKT=4 where IDTOWR=7 and IDKZAK=41;",
                      "UPDATE BUFR SET ILFAKT=1 where IDTOWR=7 and IDKZAK=42;",
                      "UPDATE BUFR SET ILFAKT=4 where IDTOWR=7 and IDKZAK=52;",
                      "UPDATE BUFR SET ILFAKT=0 where IDTOWR=7 and IDKZAK=53;",
                      "UPDATE BUFR SET ILFAKT=5.0000 where IDTOWR=7 and IDKZAK=52;"}, kontrolny)
        Dim uwagi = String.Join("|", Najnowszy("wyniki", "Inw_" & kod & "_*_kontrolny.txt"))
        Assert.Contains("ILEWID,ID_MAGC) VALUES (7,42,1,3.0000,1); /* Zmniejszenie bo nie było zeskanowanej takiej ilości (łączna zeskanowana: 5) */", uwagi)
        Assert.Contains("VALUES (7,53,0,3.0000,1); /* Zerowanie, bo nie było skanów */", uwagi)
        Assert.Contains("/* Dopisanie (akualizacja) do najnowszej dostawy (pierwsza dostaw: 4 dodaję: 1) */", uwagi)
    End Sub

    <Fact>
    Public Sub Status_inwentaryzacji_decyduje_ktore_przyciski_zostaja_wlaczone()
        Nowa_Inwentaryzacja("Zamknięta", "Zamknięta")
        UI(Sub()
               Assert.True(Form1.Button_Dodaj.Enabled)
               Assert.False(Form1.Button_Edytuj.Enabled)
               Assert.False(Form1.Button_Usun.Enabled)
           End Sub)
        Zakladka(3)
        ' A closed inventory blocks adding, importing and copying on tab 3.
        UI(Sub() Assert.False(Form1.Button_Dodaj.Enabled OrElse Form1.Button_Import.Enabled OrElse Form1.Button_Kopiuj.Enabled))

        Dim kod = Nowa_Inwentaryzacja("W toku", "W toku")
        UI(Sub() Tabela_Insert("INWM", "INWM_INW_Kod, INWM_KOD1", kod & ",'X1'", "INWM_ID", "INWM_ID", False))
        Zakladka(5)
        UI(Sub() Assert.False(Form1.Button_Dodaj.Enabled OrElse Form1.Button_Import.Enabled))
        ' Selecting the master row enables editing, deleting and exporting, but adding stays
        ' disabled for an in-progress inventory.
        Zaznacz(Form1.DGV_Master, 0)
        UI(Sub()
               Assert.False(Form1.Button_Dodaj.Enabled)
               Assert.True(Form1.Button_Edytuj.Enabled AndAlso Form1.Button_Usun.Enabled AndAlso Form1.Button_Eksport.Enabled)
           End Sub)

        Zakladka(0)
        ' Archived directly in SQL, then made visible by ticking the archive checkbox.
        UI(Sub() Tabela_WykonajPolecenie("update INW set INW_Archiwalny = 1 where INW_Kod = " & kod))
        UI(Sub()
               Form1.CheckBox_Archiwalne.Checked = True
               Dim w = Form1.DGV_Lista_INW.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("DGV_Lista_INW_Kod").Value) = kod)
               Form1.DGV_Lista_INW.CurrentCell = w.Cells("DGV_Lista_INW_Firma")
               Assert.False(Form1.Button_Edytuj.Enabled OrElse Form1.Button_Usun.Enabled)
               Assert.EndsWith("/Archiwalna)", Form1.Label_Wybrana_Inw.Text)
           End Sub)
        Zakladka(2)
        UI(Sub() Assert.False(Form1.Button_Dodaj.Enabled OrElse Form1.Button_Import.Enabled OrElse Form1.Button_Kopiuj.Enabled))
        Zakladka(0)
        ' Unticked again so later tests see the list without archived inventories.
        UI(Sub() Form1.CheckBox_Archiwalne.Checked = False)
    End Sub
End Class
