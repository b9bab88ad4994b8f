''' <summary>
''' Drives the scans tab of the main form end to end: each test creates its own inventory, seeds
''' master rows (INWM) and scans (INWE) with SQL inserts, clicks buttons, answers the prompts they
''' raise, then reads the tables back. Clicks that open dialogs are started with Zacznij, the
''' dialogs are answered or a file is chosen, and only after that is Czekaj called on the started
''' action. Results are compared as "|"-joined strings, so every expected value encodes the column
''' order passed to Skany.
''' </summary>
Public Class SkanyTests
    ''' <summary>
    ''' Adds a master-list row. ilosc and opk are pasted into the SQL unquoted, so they must be
    ''' numeric literals with a dot. The price 2.5 and the IDs 11 and 101 are fixed, and they are
    ''' where 11 and 101 in the RP export expectations come from.
    ''' </summary>
    Private Sub Towar(ByVal kod As Integer, ByVal kod1 As String, ByVal kod2 As String, ByVal ilosc As String, ByVal data As String, Optional ByVal opk As String = "1")
        UI(Sub() Tabela_Insert("INWM", "INWM_INW_Kod, INWM_KOD1, INWM_KOD2, INWM_Nazwa, INWM_Ilosc, INWM_Cena, INWM_DATA, INWM__ID, INWM__ID_TOWARU_wynik, INWM_Ilosc_OPK", kod & ",'" & kod1 & "','" & kod2 & "','Towar " & kod1 & "'," & ilosc & ",2.5,'" & data & "',11,101," & opk, "INWM_ID", "INWM_ID", False))
    End Sub

    ''' <summary>
    ''' Adds an active scan whose KOD2 is "P" plus kod1 and whose name is "Skan " plus kod1. The
    ''' copy test expects that name to be replaced by the master name.
    ''' </summary>
    Private Sub Skan(ByVal kod As Integer, ByVal kod1 As String, ByVal ilosc As String, Optional ByVal skan_po As String = "KOD1", Optional ByVal strefa As String = "S00001")
        UI(Sub() Tabela_Insert("INWE", "INWE_INW_Kod, INWE_KOD1, INWE_KOD2, INWE_Nazwa, INWE_Ilosc, INWE_Strefa, INWE_Strefa2, INWE_Skan_Po", kod & ",'" & kod1 & "','P" & kod1 & "','Skan " & kod1 & "'," & ilosc & ",'" & strefa & "','0000','" & skan_po & "'", "INWE_ID", "INWE_ID", False))
    End Sub

    ''' <summary>
    ''' Returns the active scans of one inventory in INWE_ID order, each row as its columns joined
    ''' with "|". Decimals use "0.###", so 2.5000 becomes "2.5" and 2.0000 becomes "2", but the
    ''' separator follows the current culture, which is why several assertions replace "," with ".".
    ''' </summary>
    Private Function Skany(ByVal kod As Integer, ByVal kolumny As String) As List(Of String)
        Return Tabela(kolumny, "INWE", "INWE_INW_Kod = " & kod & " and INWE_Archiwalny = 0 order by INWE_ID").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray.Select(Function(v) If(TypeOf v Is Decimal, CDec(v).ToString("0.###"), Convert.ToString(v))))).ToList
    End Function

    ''' <summary>Import on the scans tab: the XLS question, then TXT (1) or SDF (2).</summary>
    Private Function Import_Skanow(ByVal xls As Boolean, Optional ByVal sdf As Boolean = False) As Czynnosc
        Dim c = Zacznij(Sub() Form1.Button_Import.PerformClick())
        ' Answers 1 to the first question for a spreadsheet and 2 otherwise. Only the
        ' non-spreadsheet path gets a second answer: 2 for SDF, 1 for TXT. The action is returned
        ' without waiting so the caller can still pick the file.
        Odpowiedz(If(xls, 1, 2))
        If Not xls Then Odpowiedz(If(sdf, 2, 1))
        Return c
    End Function

    Private Sub Import_TXT(ByVal plik As String)
        Dim c = Import_Skanow(False)
        Wybierz_Plik(plik)
        ' Waits only after the file is chosen, since the import is still asking for it until then.
        c.Czekaj()
    End Sub

    <Fact>
    Public Sub Lista_skanow_filtruje_tekstem_i_wierszem_filtru()
        Dim kod = Nowa_Inwentaryzacja("Skany lista")
        Skan(kod, "1001", "1")
        Skan(kod, "1002", "2", strefa:="S00002")
        Zakladka(6)
        ' The newest scan is listed first.
        Assert.Equal({"1002", "1001"}, Kolumna(Form1.DGV_Inwent, "DGV_Inwent_KOD1"))
        Filtruj("S00002")
        Assert.Equal({"1002"}, Kolumna(Form1.DGV_Inwent, "DGV_Inwent_KOD1"))
        UI(Sub()
               Form1.Button_FiltrujKsuj.PerformClick()
               ' The text filter is cleared first so only the footer filter row applies after the
               ' refresh. Clearing the footer without another refresh keeps the filtered rows in
               ' the grid for the assertion, and it keeps later tests from inheriting the filter.
               Form1.footer_DGV_Inwent.Rows(0).Cells("DGV_Inwent_KOD1").Value = "1001"
               Form1.Button_Odswiez.PerformClick()
               Form1.footer_DGV_Inwent.JK_DGV_Header_Footer_Wyczysc()
           End Sub)
        Assert.Equal({"1001"}, Kolumna(Form1.DGV_Inwent, "DGV_Inwent_KOD1"))
    End Sub

    <Fact>
    Public Sub Skan_dodany_recznie_bierze_nazwe_z_listy_master_po_KOD1_potem_KOD2_a_edycja_go_zastepuje()
        Dim kod = Nowa_Inwentaryzacja("Skany ręczne")
        Towar(kod, "2001", "KR-2001", "1", "2026-01-01")
        ' Embeds double quotes in the master name, so the assertion also checks that such a name
        ' is copied through unchanged.
        UI(Sub() Tabela_WykonajPolecenie("Update INWM set INWM_Nazwa = 'Towar ""2001""' WHERE INWM_KOD1 = '2001'", False))
        Zakladka(6)
        For Each ean In {"KR-2001", "2001", "9999"}
            Dim c = Zacznij(Sub() Form1.Button_Dodaj.PerformClick())
            Dim okno = Otwarte(Of Form_INWE)()
            UI(Sub()
                   okno.TextBox_EAN.Text = ean
                   okno.NumericUpDown_Ilosc.Value = 2
                   okno.Button_Zapisz.PerformClick()
               End Sub)
            c.Czekaj()
        Next
        ' KR-2001 matches the master KOD2 and 2001 matches its KOD1, so both take the master name.
        ' 9999 matches neither and gets the missing-item text with " - " markers.
        Assert.Equal({"KR-2001|Towar ""2001""|KR_KOD|KOD2", "2001|Towar ""2001""|EAN|KOD1", "9999|Brak EAN na liście master!| - | - "}, Skany(kod, "INWE_KOD1, INWE_Nazwa, INWE_kr_kod, INWE_Skan_Po"))

        Zaznacz(Form1.DGV_Inwent, Kolumna(Form1.DGV_Inwent, "DGV_Inwent_KOD1").IndexOf("9999"))
        Dim e = Zacznij(Sub() Form1.Button_Edytuj.PerformClick())
        Dim edycja = Otwarte(Of Form_INWE)()
        UI(Sub()
               edycja.NumericUpDown_Ilosc.Value = 7
               edycja.Button_Zapisz.PerformClick()
           End Sub)
        e.Czekaj()
        ' Still three active rows in the same order, with only 9999 changed to 7.
        Assert.Equal({"KR-2001|2", "2001|2", "9999|7"}, Skany(kod, "INWE_KOD1, INWE_Ilosc"))
    End Sub

    <Fact>
    Public Sub Usuwanie_skanow_jednego_zaznaczonych_wszystkich_i_calkowicie()
        Dim kod = Nowa_Inwentaryzacja("Skany usuwanie")
        For Each k In {"3001", "3002", "3003", "3004"}
            Skan(kod, k, "1")
        Next
        Zakladka(6)
        ' Row 0 is 3004, the newest scan.
        Zaznacz(Form1.DGV_Inwent, 0)
        Klik(Form1.Button_Usun)
        Assert.Equal({"3001", "3002", "3003"}, Skany(kod, "INWE_KOD1"))
        ' Checks row 0, which is now 3003.
        Klik_Komorke(Form1.DGV_Inwent, "DGV_Inwent_Check", 0)
        UI(Sub() Form1.TSMI_UsunOpcjeZaznaczone.PerformClick())
        Assert.Equal({"3001", "3002"}, Skany(kod, "INWE_KOD1"))
        Zaznacz(Form1.DGV_Inwent, 0)
        UI(Sub() Form1.TSMI_UsunOpcjeCalkowicie.PerformClick())
        ' 3002 was row 0. After the full delete, three rows remain counting inactive ones (3001,
        ' 3003, 3004). So the earlier deletions left rows outside the INWE_Archiwalny = 0 filter,
        ' while this one removed the row.
        Assert.Equal(3, Tabela("INWE_ID", "INWE", "INWE_INW_Kod = " & kod).Rows.Count)
        UI(Sub() Form1.TSMI_UsunOpcjeWszystkie.PerformClick())
        Assert.Empty(Skany(kod, "INWE_KOD1"))
    End Sub

    <Fact>
    Public Sub Import_TXT_z_kolektora_bierze_kolektor_osobe_i_czas_z_nazwy_i_pomija_powtorzone_wiersze()
        Dim kod = Nowa_Inwentaryzacja("Skany TXT")
        Towar(kod, "4001", "P4001", "10", "2026-01-01")
        Zakladka(6)
        ' The file name carries the inventory code, collector K07, person NOWAK and time 20260301.
        ' Each line is zone#code#quantity#type with a comma decimal, and the first line is
        ' repeated.
        Dim plik = Pliki.Plik("INW_" & kod & "_K07_x_NOWAK_20260301.txt", "S00001#4001#2,5#EAN", "S00001#4001#2,5#EAN", "S00002#4001#1#EAN")
        Import_TXT(plik)
        ' Importing the same file twice, plus the repeated line, still yields only two rows.
        Import_TXT(plik)
        Assert.Equal({"4001|Towar 4001|2.5|S00001|K07|NOWAK|20260301|EAN", "4001|Towar 4001|1|S00002|K07|NOWAK|20260301|EAN"},
                     Skany(kod, "INWE_KOD1, INWE_Nazwa, INWE_Ilosc, INWE_Strefa, INWE_Kolektor, INWE_Osoba, INWE_czas, INWE_kr_kod").Select(Function(s) s.Replace(",", ".")))
        Assert.Equal(2, Kolumna(Form1.DGV_Inwent, "DGV_Inwent_KOD1").Count)

        Dim c = Import_Skanow(False)
        ' The second line lacks the quantity and type fields, and the prompt quotes it. Afterwards
        ' there are three active scans, one more than before, although the file has two complete
        ' lines.
        Wybierz_Plik(Pliki.Plik("INW_" & kod & "_K07_x_NOWAK_20260302.txt", "S00003#4001#1#EAN", "S00003#4001", "S00004#4001#1#EAN"))
        Assert.Contains("|S00003#4001|", Odpowiedz().Replace(vbCrLf, "|"))
        c.Czekaj()
        Assert.Equal(3, Skany(kod, "INWE_KOD1").Count)
    End Sub

    <Fact>
    Public Sub Import_TXT_ksieguje_na_najnowsza_dostawe_z_pozostala_iloscia_a_nadwyzke_na_najnowsza()
        Dim kod = Nowa_Inwentaryzacja("Skany dostawy")
        Towar(kod, "5001", "P5001", "5", "2026-01-01")
        Towar(kod, "5001", "P5001", "3", "2026-02-01")
        Towar(kod, "5002", "P5002", "0", "2026-02-01")
        ' Delivery IDs in insertion order: older 5001 with 5, newer 5001 with 3, then 5002 with 0.
        Dim dostawy = Tabela("INWM_ID", "INWM", "INWM_INW_Kod = " & kod & " order by INWM_ID").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToList
        Zakladka(6)
        Import_TXT(Pliki.Plik("INW_" & kod & "_K01_x_LIS_1.txt", "S1#5001#2#EAN", "S2#5001#2#EAN", "S3#5001#1#EAN", "S4#5001#9#EAN", "S5#5002#4#EAN"))
        Dim starsza = dostawy(0), nowsza = dostawy(1)
        ' Trace: the newer delivery has 3, takes 2 leaving 1, and still takes the next 2. The
        ' older has 5, takes 1 leaving 4, then takes 9. 5002 has a single delivery with 0 and
        ' takes all 4.
        Assert.Equal({"2|" & nowsza & "|Towar 5001", "2|" & nowsza & "|Towar 5001", "1|" & starsza & "|Towar 5001", "9|" & starsza & "|Towar 5001", "4|" & dostawy(2) & "|Towar 5002"},
                     Skany(kod, "INWE_Ilosc, INWE__INWM_ID, INWE_Nazwa"))
    End Sub

    <Fact>
    Public Sub Import_TXT_kodu_spoza_listy_dolicza_do_pierwszego_skanu_pliku_albo_dopisuje_wg_ustawienia_sumowania()
        Dim kod = Nowa_Inwentaryzacja("Skany sumowanie")
        Towar(kod, "6001", "P6001", "10", "2026-01-01")
        Zakladka(6)
        ' With summing on, 6999's quantity of 4 is added to the file's first scan, 6001 (1 + 4 =
        ' 5). 6998 still becomes its own row, marked as a possible surplus.
        UI(Sub() Rejestr_Zapisz("Sumowanie pierwszej dostawy <Tak/Nie>", "Tak"))
        Import_TXT(Pliki.Plik("INW_" & kod & "_K01_x_LIS_1.txt", "S1#6001#1#EAN", "S1#6999#4#EAN", "S1#6998#2#EAN"))
        Assert.Equal({"6001|5|Towar 6001", "6998|2|Brak EAN na liście master! (Możliwa nadwyżka!)"}, Skany(kod, "INWE_KOD1, INWE_Ilosc, INWE_Nazwa"))
        UI(Sub() Rejestr_Zapisz("Sumowanie pierwszej dostawy <Tak/Nie>", "Nie"))
        ' With summing off, 6001 and 6999 are appended as separate rows. The setting is switched
        ' back to Tak right after the import, before asserting.
        Import_TXT(Pliki.Plik("INW_" & kod & "_K01_x_LIS_2.txt", "S1#6001#1#EAN", "S1#6999#4#EAN"))
        UI(Sub() Rejestr_Zapisz("Sumowanie pierwszej dostawy <Tak/Nie>", "Tak"))
        Assert.Equal({"6001|5|Towar 6001", "6998|2|Brak EAN na liście master! (Możliwa nadwyżka!)", "6001|1|Towar 6001", "6999|4|Brak EAN na liście master! (Możliwa nadwyżka!)"}, Skany(kod, "INWE_KOD1, INWE_Ilosc, INWE_Nazwa"))
    End Sub

    Private Function Baza_Kolektora(ParamArray kliki As String()) As String
        ' Ticks give each call its own copy, so the template database beside the test assembly is
        ' never written.
        Dim plik = Path.Combine(Katalog, "pliki", "kolektor" & DateTime.Now.Ticks & ".sdf")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AppDatabase1.sdf"), plik)
        Using baza As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & plik)
            baza.Open()
            For Each k In kliki
                ' Each argument is a raw SQL value list in the column order above, with k_wys
                ' last.
                Call New Mono.Data.Sqlite.SqliteCommand("insert into kliki (k_kod1, k_kod2, k_ile, k_czas, k_strefa, k_strefa2, k_skan_po, k_wys) values (" & k & ")", baza).ExecuteNonQuery()
            Next
        End Using
        Return plik
    End Function

    Private Function Import_SDF(ByVal plik As String) As String
        Dim c = Import_Skanow(False, sdf:=True)
        ' The SDF path raises one more question, answered with 2, before the import form opens.
        Odpowiedz(2)
        Dim okno = Otwarte(Of Form_Import_SDF)()
        UI(Sub()
               ' Index 0 picks the collector and person that the test seeds beforehand.
               okno.ComboBox_Kolektor.SelectedIndex = 0
               okno.ComboBox_Osoba.SelectedIndex = 0
           End Sub)
        Dim w = Zacznij(Sub() okno.Button_Wczytaj.PerformClick())
        Wybierz_Plik(plik)
        ' The message is read before either action is waited on: Wczytaj first, then the Import
        ' click.
        Dim komunikat = Odpowiedz()
        w.Czekaj()
        c.Czekaj()
        Return komunikat
    End Function

    <Fact>
    Public Sub Import_z_bazy_kolektora_wczytuje_niewyslane_kliki_i_oznacza_je_a_pusta_baza_daje_komunikat()
        Dim kod = Nowa_Inwentaryzacja("Skany SDF")
        Towar(kod, "7001", "P7001", "10", "2026-01-01")
        UI(Sub()
               ' Collector K03 and person SOWA become index 0 in the import form and end up on
               ' every imported scan.
               Tabela_Insert("INWK", "INWK_INW_Kod, INWK_Numer", kod & ",'K03'", "INWK_ID", "INWK_ID", False)
               Tabela_Insert("INWO", "INWO_INW_Kod, INWO_Nazwisko", kod & ",'SOWA'", "INWO_ID", "INWO_ID", False)
           End Sub)
        Zakladka(6)
        ' Three clicks: 7001 by KOD1, P7001 by KOD2 (not on the list), and a third with k_wys = 1,
        ' which is not imported.
        Dim plik = Baza_Kolektora("'7001','P7001',2.5,'2026-03-01 10:15:00','S00009','0001','KOD1',0", "'P7001','x',1,'2026-03-01 10:16:00','S00009','0001','KOD2',0", "'7001','P7001',9,'2026-03-01 10:17:00','S00009','0001','KOD1',1")
        Assert.Equal("|Dane z SDF zapisano.", Import_SDF(plik).Replace(vbCrLf, "|"))
        Assert.Equal({"7001|Towar 7001|2.5|S00009|0001|K03|SOWA|2026-03-01 10:15:00|KOD1", "P7001|Brak na liście master!|1|S00009|0001|K03|SOWA|2026-03-01 10:16:00|KOD2"},
                     Skany(kod, "INWE_KOD1, INWE_Nazwa, INWE_Ilosc, INWE_Strefa, INWE_Strefa2, INWE_Kolektor, INWE_Osoba, INWE_czas, INWE_Skan_Po").Select(Function(s) s.Replace(",", ".")))
        ' A second import of the same file finds nothing, showing that the first import marked the
        ' clicks it read.
        Assert.StartsWith("|Brak danych do importu.", Import_SDF(plik).Replace(vbCrLf, "|"))
    End Sub

    <Fact>
    Public Sub Import_skanow_z_arkusza_EuroApteka_dzieli_ilosc_przez_opakowanie_z_listy_master()
        Dim kod = Nowa_Inwentaryzacja("Skany EuroApteka")
        ' The master item has pack size 4 and a KOD2 of "/" plus kod.
        Towar(kod, "E" & kod, "/" & kod, "10", "2026-01-01", opk:="4")
        Zakladka(6)
        Dim xlsx = Arkusz("euro.xlsx", "skany z komputera euro", {"line_id", "ean", "name", "quantity", "pack_amount"}, {"00" & kod, "E" & kod, "Syrop", 10, 1}, {kod & "7", "F" & kod, "Maść", 3, 1})
        Dim c = Import_Skanow(True)
        Wybierz_Plik(xlsx)
        c.Czekaj()
        ' Trace: the sheet quantity 10 divided by pack size 4 gives 2.5, with the master KOD2. The
        ' unknown F code keeps quantity 3, gets "/" plus its line_id as KOD2, and its name is
        ' prefixed "XLS - ".
        Assert.Equal({"E" & kod & "|/" & kod & "|Syrop|2.5|KR_KOD|KOD2", "F" & kod & "|/" & kod & "7|XLS - Maść|3| - | - "}, Skany(kod, "INWE_KOD1, INWE_KOD2, INWE_Nazwa, INWE_Ilosc, INWE_kr_kod, INWE_Skan_Po").Select(Function(s) s.Replace(",", ".")))
    End Sub

    <Fact>
    Public Sub Kopiowanie_skanow_z_innej_inwentaryzacji_nazywa_je_wg_listy_master()
        Dim zrodlo = Nowa_Inwentaryzacja("Skany źródło")
        Skan(zrodlo, "9001", "2")
        Skan(zrodlo, "9002", "3")
        Dim kod = Nowa_Inwentaryzacja("Skany cel")
        Towar(kod, "9001", "P9001", "1", "2026-01-01")
        Zakladka(5)
        Zakladka(6)
        Kopiuj_Z(zrodlo)
        ' The source names "Skan 9001" and "Skan 9002" are replaced from the target master list,
        ' so 9002 gets the missing-item text.
        Assert.Equal({"9001|Towar 9001|2", "9002|Brak EAN na liście master!|3"}, Skany(kod, "INWE_KOD1, INWE_Nazwa, INWE_Ilosc"))
    End Sub

    ''' <summary>
    ''' Each case holds the master format, the output file extension and the expected lines, where
    ''' {0} is kod1, {1} is kod2 and § separates lines.
    ''' </summary>
    Public Shared ReadOnly Wynikowe As New TheoryData(Of String, String, String) From {
        {"Plik RP....", "txt", "  UPDATE OR INSERT INTO BUFR (IDTOWR, IDKZAK, ILFAKT, ILEWID,ID_MAGC) VALUES (101,11,3,3.0000,1) MATCHING (IDTOWR, IDKZAK);§  UPDATE OR INSERT INTO BUFR (IDTOWR, IDKZAK, ILFAKT, ILEWID,ID_MAGC) VALUES (101,11,2,3.0000,1) MATCHING (IDTOWR, IDKZAK);"},
        {"Plik plu.dat", "fpp", "{0}.000000,5.0000"},
        {"Plik TXT (Greenpoint)", "fpp", "{0}.000000,5.0000"},
        {"Plik stock.txt", "txt", "77;{1};-4§77;{0};2"},
        {"Plik stanów TXT (Etos)", "txt", "{1},-4§{0},2"},
        {"Plik stanów TXT (EuroApteka)", "txt", "P{0},2,0§P{1},-4,0"},
        {"Piotr i Paweł", "txt", "{0}|5.0000|Towar {0}"},
        {"Plik towarowy (Smyk)", "txt", "P{0};5.000;0000"},
        {"Plik towarowy (ProfiLab)", "csv", "{0};5.0000"},
        {"Plik towarowy (Szachownica)", "txt", "{1};0§{0};5"},
        {"Plik towarowy (Prima Moda)", "DAT", "{0};5"},
        {"Plik towarowy (EWTEX)", "csv", "P{0};5"}}

    <Theory, MemberData(NameOf(Wynikowe))>
    Public Sub Plik_wynikowy_w_formacie_listy_master(ByVal format As String, ByVal rozszerzenie As String, ByVal oczekiwany As String)
        Dim kod = Nowa_Inwentaryzacja("Wynik " & format)
        ' Codes are built from the inventory number, so each theory case uses its own items and
        ' its own output file.
        Dim kod1 = "59" & kod.ToString("0000")
        Towar(kod, kod1, "P" & kod1, "3", "2026-01-01")
        ' This row belongs to inventory -kod, so it must not count toward this one.
        Towar(-kod, kod1, "P" & kod1, "1", "2025-01-01")
        Towar(kod, kod1, "P" & kod1, "3", "2025-06-01")
        Towar(kod, kod1, "P" & kod1, "3", "2024-01-01")
        ' Archives and renames the row with the highest INWM_ID, the 2024 delivery inserted last.
        ' That leaves kod1 two active deliveries of 3 each.
        UI(Sub() Tabela_WykonajPolecenie("Update INWM set INWM_Archiwalny = 1, INWM_Nazwa = 'Stara nazwa' WHERE INWM_ID = (SELECT MAX(INWM_ID) FROM INWM)", False))
        Skan(kod, kod1, "5")
        Dim kod2 = "58" & kod.ToString("0000")
        Towar(kod, kod2, "P" & kod2, "4", "2026-01-01")
        Skan(kod, kod2, "1")
        ' kod2 keeps a master quantity of 4 but has no active scan, which is why the difference
        ' formats show -4 for it.
        UI(Sub() Tabela_WykonajPolecenie("Update INWE set INWE_Archiwalny = 1 WHERE INWE_KOD1 = '" & kod2 & "'", False))
        UI(Sub()
               Zapisz_INWC("Rodzaj danych MASTER", format)
               Rejestr_Zapisz("Numer sklepu CALVIRIX", "77")
           End Sub)
        Zakladka(6)
        Dim c = Zacznij(Sub() Form1.Button_Eksport.PerformClick())
        ' The only prompt reports the saved path and is answered before waiting.
        Assert.StartsWith("Plik został zapisany w:", Odpowiedz())
        c.Czekaj()
        ' Single fails unless exactly one non-control file matches.
        Dim plik = New DirectoryInfo(Path.Combine(Katalog, "wyniki")).GetFiles("Inw_" & kod & "_*." & rozszerzenie).Where(Function(f) Not f.Name.Contains("kontrolny")).Single
        Dim oczekiwane = String.Format(oczekiwany, kod1, kod2).Split("§"c)
        Assert.Equal(oczekiwane, File.ReadAllLines(plik.FullName))
    End Sub
End Class
