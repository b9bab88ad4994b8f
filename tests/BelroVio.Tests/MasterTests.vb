''' <summary>
''' Tests an inventory's master product list: import in every format, appending or replacing, text
''' and footer-row filtering, editing and adding products, the deletion variants, and export to a
''' text file and to a collector database. Towar inserts rows straight into INWM, Importuj drives
''' the import window, Zapisz_Towar fills the product window, and Kody reads the grid's KOD1 column.
''' </summary>
Public Class MasterTests
    Private Function Kody() As List(Of String)
        Return Kolumna(Form1.DGV_Master, "DGV_Master_KOD1")
    End Function

    Private Sub Towar(ByVal kod As Integer, ByVal kod1 As String, Optional ByVal ilosc As String = "1", Optional ByVal data As String = "2026-01-01")
        ' kod1 feeds three columns, so for 4001 the row gets KOD2 K4001, name Towar 4001 and
        ' INWM__ID 4001; kod1 must therefore be numeric text.
        UI(Sub() Tabela_Insert("INWM", "INWM_INW_Kod, INWM_KOD1, INWM_KOD2, INWM_Nazwa, INWM_Ilosc, INWM_DATA, INWM__ID", kod & ",'" & kod1 & "','K" & kod1 & "','Towar " & kod1 & "'," & ilosc & ",'" & data & "'," & kod1, "INWM_ID", "INWM_ID", False))
    End Sub

    ''' <summary>Reads a file in the import window with this format and saves it, appending or replacing.</summary>
    Private Sub Importuj(ByVal format As String, ByVal plik As String, Optional ByVal zastapic As Boolean = False)
        ' Three presses run through Zacznij: c opens the window, w reads the file that
        ' Wybierz_Plik picks, and z saves; each is awaited only after the step that lets it
        ' finish.
        Dim c = Zacznij(Sub() Form1.Button_Import.PerformClick())
        Dim okno = Otwarte(Of Form_Import)()
        UI(Sub() okno.ComboBox_Format.SelectedIndex = okno.ComboBox_Format.FindStringExact(format))
        Dim w = Zacznij(Sub() okno.Button_Wczytaj.PerformClick())
        Wybierz_Plik(plik)
        w.Czekaj()
        Assert.Equal("Plik został wczytany.", UI(Function() okno.TSL_Status.Text))
        Dim z = Zacznij(Sub() okno.Button_Zapisz.PerformClick())
        ' The save asks a question: answer 2 is given to replace the inventory's list and answer 1
        ' to append to it.
        Odpowiedz(If(zastapic, 2, 1))
        z.Czekaj()
        c.Czekaj()
    End Sub

    ''' <summary>
    ''' Each entry holds the format name as listed in ComboBox_Format, the single input line, and
    ''' the expected KOD1|KOD2|name|quantity|date|package quantity. The input line is empty where
    ''' the test builds a dBase or xlsx file instead. Quantities are formatted under the current
    ''' culture, so the commas assume a comma decimal separator.
    ''' </summary>
    Public Shared ReadOnly Formaty As New TheoryData(Of String, String, String) From {
        {"Plik RP....", "", "5900001|RP-7|Mąka RP|12,500|2026-02-03|0"},
        {"Plik plu.dat", "5900002;Mleko;10;2.5;M2", "5900002|M2|Mleko|10,000|1900-01-01|0"},
        {"Plik TXT (Greenpoint)", "5900003;x;3.10;x;x;G3;Chleb;x;7", "5900003|G3|Chleb|7,000|1900-01-01|0"},
        {"Plik stock.txt", "77;S4;5900004;Ser;x;4;9.99", "5900004|S4|Ser|4,000|1900-01-01|0"},
        {"Plik towarowy TXT (Etos)", "5900005;Żurek", "5900005|5900005|Żurek|0,000|1900-01-01|0"},
        {"Plik stanów TXT (Etos)", "5900006;Śledź;3", "5900006|5900006|Śledź|3,000|1900-01-01|0"},
        {"Plik stanów TXT (EuroApteka)", "x;Syrop;/15;5900007;x;4;2;2026-04-05", "5900007|/15|Syrop|2,000|2026-04-05|4"},
        {"Piotr i Paweł", "Kawa;5900008", "5900008|5900008|Kawa|0,000|1900-01-01|0"},
        {"Plik towarowy (Smyk)", "51;Miś;5900009;SM9;19.99", "5900009|SM9|Miś|0,000|1900-01-01|0"},
        {"Plik towarowy (ProfiLab)", "Odczynnik;5900010", "5900010|5900010|Odczynnik|0,000|1900-01-01|0"},
        {"Plik towarowy (Szachownica)", "", "5900011|SZ11|Koszula|6,000|1900-01-01|0"},
        {"Plik towarowy (Prima Moda)", """PM12"";""Sukienka"";""5900012""", "5900012|PM12|Sukienka|0,000|1900-01-01|0"},
        {"Plik towarowy (EWTEX)", "", "5900013|EW13|Kurtka|0,000|1900-01-01|0"}}

    <Theory, MemberData(NameOf(Formaty))>
    Public Sub Import_listy_master_w_kazdym_formacie(ByVal format As String, ByVal wiersz As String, ByVal oczekiwany As String)
        Dim kod = Nowa_Inwentaryzacja("Import " & format)
        Zakladka(5)
        Dim plik As String
        Select Case format
            Case "Plik RP...."
                ' Nine fields give records of 1+103=104 bytes. The expected values take KOD1 from
                ' KODKR_1, KOD2 from NRTOW, quantity 12.5 from ILAKT and the date from DATZK, not
                ' DATWZ.
                plik = Dbf("RP0001.DBF", {"ID:N:6", "ID_TOWARU:N:8", "NRTOW:C:10", "KODKR_1:C:13", "NAZWA:C:30", "ILAKT:N:10", "CZLNT:N:10", "DATZK:D:8", "DATWZ:D:8"},
                           {"1", "501", "RP-7", "5900001", "Mąka RP", "12.5", "3.2", "20260203", "20270101"})
            Case "Plik towarowy (Szachownica)"
                plik = Arkusz("szachownica.xlsx", "Sheet1", {"LP", "EAN", "Kod towaru", "NAZWA", "Ilość"}, {1, "5900011", "SZ11", "Koszula", 6})
            Case "Plik towarowy (EWTEX)"
                plik = Arkusz("ewtex.xlsx", "mkowal", {"Kod", "Indeks", "NAZWA"}, {"5900013", "EW13", "Kurtka"})
            Case "Plik stanów TXT (Etos)"
                ' The data row follows twelve filler lines, so it is the thirteenth line of the
                ' file.
                plik = Pliki.Plik("etos_stany.txt", Enumerable.Repeat("nagłówek", 12).Concat({wiersz}).ToArray)
            Case Else
                plik = Pliki.Plik("master.txt", wiersz)
        End Select
        Importuj(format, plik)
        ' Only the first INWM row of the new inventory is read; r(5) is INWM_Ilosc_OPK, formatted
        ' with 0.### so that 0 gives 0 and 4 gives 4.
        Dim r = Tabela("INWM_KOD1, INWM_KOD2, INWM_Nazwa, INWM_Ilosc, INWM_DATA, INWM_Ilosc_OPK", "INWM", "INWM_INW_Kod = " & kod).Rows(0)
        Assert.Equal(oczekiwany, String.Join("|", r(0), r(1), r(2), CDec(r(3)).ToString("0.000"), CDate(r(4)).ToString("yyyy-MM-dd"), CDec(r(5)).ToString("0.###")))
        Assert.Equal(format, UI(Function() Odczytaj_INWC("Rodzaj danych MASTER")))
        Assert.Equal({CStr(r(0))}, Kody())
    End Sub

    <Fact>
    Public Sub Import_dopisuje_albo_zastepuje_liste_a_numer_sklepu_trafia_do_rejestru()
        Dim kod = Nowa_Inwentaryzacja("Import zastąp")
        ' A product already on the list tells appending, which keeps 111 beside 222, apart from
        ' replacing, which leaves only 333.
        Towar(kod, "111")
        Zakladka(5)
        Importuj("Plik stock.txt", Pliki.Plik("stock.txt", "314;A;222;Aaa;x;1;1"))
        Assert.Equal({"111", "222"}, Kody())
        Assert.Equal("314", UI(Function() Rejestr_Odczytaj("Numer sklepu CALVIRIX")))
        Importuj("Plik stock.txt", Pliki.Plik("stock.txt", "314;B;333;Bbb;x;1;1"), zastapic:=True)
        Assert.Equal({"333"}, Kody())
    End Sub

    <Fact>
    Public Sub Lista_master_filtruje_tekstem_i_wierszem_filtru()
        Dim kod = Nowa_Inwentaryzacja("Master lista")
        Towar(kod, "4001")
        Towar(kod, "4002")
        Towar(kod, "5003")
        Zakladka(5)
        Assert.Equal({"4001", "4002", "5003"}, Kody())
        Filtruj("400")
        Assert.Equal({"4001", "4002"}, Kody())
        UI(Sub()
               ' The footer row filters by KOD2 on top of the text filter, narrowing 4001 and 4002
               ' to 4002 after Button_Odswiez. Button_FiltrujKsuj must then clear both filters,
               ' leaving all 3.
               Form1.footer_DGV_Master.Rows(0).Cells("DGV_Master_KOD2").Value = "K4002"
               Form1.Button_Odswiez.PerformClick()
           End Sub)
        Assert.Equal({"4002"}, Kody())
        Klik(Form1.Button_FiltrujKsuj)
        Assert.Equal(3, Kody.Count)
    End Sub

    Private Sub Zapisz_Towar(ByVal przycisk As Button, ByVal kod1 As String, ByVal nazwa As String, ByVal ilosc As Decimal)
        Dim c = Zacznij(Sub() przycisk.PerformClick())
        Dim okno = Otwarte(Of Form_Master)()
        UI(Sub()
               okno.TextBox_EAN.Text = kod1
               okno.TextBox_Nazwa.Text = nazwa
               okno.NumericUpDown_Ilosc.Value = ilosc
               okno.Button_Zapisz.PerformClick()
           End Sub)
        c.Czekaj()
    End Sub

    <Fact>
    Public Sub Edycja_towaru_przenosi_skany_na_nowy_wiersz_a_dodanie_ich_nie_rusza()
        Dim kod = Nowa_Inwentaryzacja("Master edycja")
        ' The row carries INWM__ID_TOWARU PLU-11, and one INWE scan points at it through
        ' INWE__INWM_ID. The edit must copy that value to the live row and move the scan to the
        ' new INWM_ID; the later add must not move it again.
        UI(Sub() Tabela_Insert("INWM", "INWM_INW_Kod, INWM_KOD1, INWM_Nazwa, INWM_Ilosc, INWM__ID, INWM__ID_TOWARU", kod & ",'6001','Towar z pliku',5,11,'PLU-11'", "INWM_ID", "INWM_ID", False))
        Dim stary = CInt(Tabela("INWM_ID", "INWM", "INWM_INW_Kod = " & kod).Rows(0)(0))
        UI(Sub() Tabela_Insert("INWE", "INWE_INW_Kod, INWE_KOD1, INWE_Ilosc, INWE__INWM_ID", kod & ",'6001',1," & stary, "INWE_ID", "INWE_ID", False))
        Zakladka(5)
        Zaznacz(Form1.DGV_Master, 0)
        Zapisz_Towar(Form1.Button_Edytuj, "6001", "Poprawiony towar", 7)
        Dim nowy = Tabela("INWM_ID, INWM_Nazwa, INWM_Ilosc, INWM__ID_TOWARU", "INWM", "INWM_INW_Kod = " & kod & " and INWM_Archiwalny = 0").Rows(0)
        Assert.Equal("Poprawiony towar", nowy("INWM_Nazwa"))
        Assert.Equal(7D, CDec(nowy("INWM_Ilosc")))
        Assert.Equal("PLU-11", nowy("INWM__ID_TOWARU"))
        Zaznacz(Form1.DGV_Master, 0)
        Zapisz_Towar(Form1.Button_Dodaj, "6002", "Nowy towar", 5)
        Assert.Equal({"6001", "6002"}, Kody())
        Assert.Equal(nowy("INWM_ID"), Tabela("INWE__INWM_ID", "INWE", "INWE_INW_Kod = " & kod).Rows(0)(0))

        UI(Sub() Tabela_Insert("INWM", "INWM_INW_Kod, INWM_KOD1, INWM_Nazwa", kod & ",'6003','Bez numeru'", "INWM_ID", "INWM_ID", False))
        Klik(Form1.Button_Odswiez)
        Zaznacz(Form1.DGV_Master, Kody.IndexOf("6003"))
        Zapisz_Towar(Form1.Button_Edytuj, "6003", "Bez numeru poprawiony", 2)
        ' The query is not limited to this inventory, so Single also needs no other live 6003 row
        ' anywhere in INWM.
        Assert.Equal("Bez numeru poprawiony", Tabela("INWM_Nazwa", "INWM", "INWM_KOD1 = '6003' and INWM_Archiwalny = 0").Rows.Cast(Of DataRow).Single()(0))
    End Sub

    <Fact>
    Public Sub Usuwanie_towarow_jednego_zaznaczonych_wszystkich_i_calkowicie()
        Dim kod = Nowa_Inwentaryzacja("Master usuwanie")
        For Each k In {"7001", "7002", "7003", "7004"}
            Towar(kod, k)
        Next
        Zakladka(5)
        Zaznacz(Form1.DGV_Master, 0)
        Klik(Form1.Button_Usun)
        Assert.Equal({"7002", "7003", "7004"}, Kody())
        Klik_Komorke(Form1.DGV_Master, "DGV_Master_Check", 0)
        UI(Sub() Form1.TSMI_UsunOpcjeZaznaczone.PerformClick())
        Assert.Equal({"7003", "7004"}, Kody())
        Zaznacz(Form1.DGV_Master, 0)
        UI(Sub() Form1.TSMI_UsunOpcjeCalkowicie.PerformClick())
        ' Four rows were inserted and only the full removal erased one, so 3 remain: the single
        ' deletion and the ticked-row deletion keep their rows in the table.
        Assert.Equal(3, Tabela("INWM_ID", "INWM", "INWM_INW_Kod = " & kod).Rows.Count)
        UI(Sub() Form1.TSMI_UsunOpcjeWszystkie.PerformClick())
        Assert.Empty(Kody())
    End Sub

    <Fact>
    Public Sub Eksport_listy_master_do_pliku_TXT_i_do_bazy_kolektora()
        Dim kod = Nowa_Inwentaryzacja("Master eksport")
        Towar(kod, "8001", data:="2026-05-06")
        Towar(kod, "8002", data:="2026-05-07")
        Zakladka(5)
        Dim c = Zacznij(Sub() Form1.Button_Eksport.PerformClick())
        Assert.Contains("Towarów do zapisania: 2", Odpowiedz(1))
        Assert.StartsWith("Plik master inwentaryzacji " & kod, Odpowiedz())
        c.Czekaj()
        ' Answer 1 writes the text file; its lines are sorted before comparing, so the file's own
        ' order is not checked.
        Assert.Equal({"1#8001##K8001#1#2026-05-06", "1#8002##K8002#2#2026-05-07"}, Najnowszy("kolektory", "Kol_" & kod & "_*.txt").OrderBy(Function(l) l))

        c = Zacznij(Sub() Form1.Button_Eksport.PerformClick())
        Odpowiedz(2)
        Assert.StartsWith("Plik bazy master inwentaryzacji " & kod, Odpowiedz())
        c.Czekaj()
        Using baza As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Path.Combine(Katalog, "kolektory", "AppDatabase1.sdf"))
            baza.Open()
            Dim dt As New DataTable
            Call New Mono.Data.Sqlite.SqliteDataAdapter("select m_kod1, m_kod2 from master order by m_kod1", baza).Fill(dt)
            Assert.Equal({"8001|K8001", "8002|K8002"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r(0) & "|" & r(1)))
        End Using

        ' Moving the AppDatabase1.sdf template out of the program folder makes the database export
        ' fail with the expected message.
        Dim wzor = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AppDatabase1.sdf")
        File.Move(wzor, wzor & ".bak")
        Try
            c = Zacznij(Sub() Form1.Button_Eksport.PerformClick())
            Odpowiedz(2)
            Assert.StartsWith("Baza master dla kolektora nie została zapisana!", Odpowiedz())
            c.Czekaj()
        Finally
            ' File.Move throws if the target exists, so anything now at the template path is
            ' deleted before the backup is moved back. Finally restores the template even when an
            ' assertion fails.
            File.Delete(wzor)
            File.Move(wzor & ".bak", wzor)
        End Try
        Assert.True(New FileInfo(Path.Combine(Katalog, "kolektory", "AppDatabase1.sdf")).Length > 0)
    End Sub
End Class
