''' <summary>
''' Covers the inventory list on the main form and the parameters window. A parameter is edited in
''' its grid and then checked in the registry, and the list is filtered by firm with and without
''' archived rows. Adding, editing and deleting are driven through the buttons and the
''' Form_Lista_INW window, and each outcome is checked in the grid or directly in the INW and INWK
''' tables.
''' </summary>
Public Class ListaInwentaryzacjiTests
    <Fact>
    Public Sub Parametry_pokazuja_klucze_polaczenia_i_wpisy_programu_i_zapisuja_je()
        Dim c = Zacznij(Sub() Form1.TSB_Parametry.PerformClick())
        Dim okno = Otwarte(Of Form_Parametry)()
        Dim klucze = Kolumna(okno.DGV_Parametry, "Parametr")
        Assert.Contains("Serwer", klucze)
        Assert.Contains("Ścieżka do folderu plików dla kolektorów", klucze)
        Assert.Contains("Pole dodatkowe", klucze)
        UI(Sub()
               ' The row index is the key's position in the list Kolumna returned, so that list
               ' must follow grid row order; cell 1 holds the value.
               okno.DGV_Parametry.Rows(klucze.IndexOf("Pole dodatkowe")).Cells(1).Value = "NRKAT"
               okno.Button_Zapisz.PerformClick()
           End Sub)
        c.Czekaj()
        Assert.Equal("NRKAT", UI(Function() Rejestr_Odczytaj("Pole dodatkowe")))
        ' Puts NRTOW back, since the registry outlasts this test and later readers of the key
        ' would otherwise get NRKAT.
        UI(Sub() Rejestr_Zapisz("Pole dodatkowe", "NRTOW"))
    End Sub

    <Fact>
    Public Sub Lista_filtruje_po_firmie_i_pokazuje_archiwalne_przekreslone()
        Dim kod = Nowa_Inwentaryzacja("Filtrowana Alfa")
        Nowa_Inwentaryzacja("Filtrowana Beta")
        ' Alfa is archived by SQL, so the filtered list shows only Beta until CheckBox_Archiwalne
        ' is ticked. Alfa then comes second, which is why row 1 is expected grey and struck out
        ' and row 0 is not.
        UI(Sub() Tabela_WykonajPolecenie("update INW set INW_Archiwalny = 1 where INW_Kod = " & kod))
        Filtruj("Filtrowana")
        Assert.Equal({"Filtrowana Beta"}, Kolumna(Form1.DGV_Lista_INW, "DGV_Lista_INW_Firma"))
        UI(Sub() Form1.CheckBox_Archiwalne.Checked = True)
        Assert.Equal({"Filtrowana Beta", "Filtrowana Alfa"}, Kolumna(Form1.DGV_Lista_INW, "DGV_Lista_INW_Firma"))
        UI(Sub() Form1.DGV_Lista_INW.Refresh())
        Assert.Equal(Drawing.Color.Gray, UI(Function() Form1.DGV_Lista_INW.Rows(1).DefaultCellStyle.ForeColor))
        Assert.True(UI(Function() Form1.DGV_Lista_INW.Rows(1).DefaultCellStyle.Font.Strikeout))
        Assert.NotEqual(Drawing.Color.Gray, UI(Function() Form1.DGV_Lista_INW.Rows(0).DefaultCellStyle.ForeColor))
        UI(Sub() Form1.CheckBox_Archiwalne.Checked = False)
    End Sub

    <Fact>
    Public Sub Dodanie_inwentaryzacji_daje_nastepny_kod()
        Nowa_Inwentaryzacja("Przed dodaniem")
        ' The maximum is taken over every INW row, archived ones included, and the new inventory
        ' must get exactly one more, e.g. 41 after 40.
        Dim najwyzszy = CInt(Tabela("max(INW_Kod)", "INW", "").Rows(0)(0))
        Dim c = Zacznij(Sub() Form1.Button_Dodaj.PerformClick())
        Dim okno = Otwarte(Of Form_Lista_INW)()
        UI(Sub()
               okno.ComboBox_Firma.Text = "Dodana Firma"
               okno.TextBox_Adres.Text = "Długa 1"
               okno.Button_Zapisz.PerformClick()
           End Sub)
        c.Czekaj()
        Dim dodana = Tabela("INW_Kod, INW_STATUS, INW_Adres", "INW", "INW_Firma = 'Dodana Firma'")
        Assert.Equal(najwyzszy + 1, CInt(dodana.Rows(0)("INW_Kod")))
        Assert.Equal("Nowa (nie rozpoczęta)", dodana.Rows(0)("INW_STATUS"))
        Assert.Contains("Dodana Firma", Kolumna(Form1.DGV_Lista_INW, "DGV_Lista_INW_Firma"))

        c = Zacznij(Sub() Form1.Button_Dodaj.PerformClick())
        okno = Otwarte(Of Form_Lista_INW)()
        UI(Sub()
               ' FindString matches a prefix, so this picks the entry that starts with the firm
               ' and its address; saving it must still add a second INW row for the firm.
               okno.ComboBox_Firma.SelectedIndex = okno.ComboBox_Firma.FindString("Dodana Firma (Długa 1")
               okno.Button_Zapisz.PerformClick()
           End Sub)
        c.Czekaj()
        Assert.Equal(2, Tabela("INW_Kod", "INW", "INW_Firma = 'Dodana Firma'").Rows.Count)
    End Sub

    Private Sub Edytuj(ByVal status As String)
        Dim c = Zacznij(Sub() Form1.Button_Edytuj.PerformClick())
        Dim okno = Otwarte(Of Form_Lista_INW)()
        UI(Sub()
               okno.ComboBox_Status.SelectedItem = status
               okno.Button_Zapisz.PerformClick()
           End Sub)
        c.Czekaj()
    End Sub

    <Fact>
    Public Sub Edycja_archiwizuje_stary_wiersz_a_nowy_zachowuje_kod_a_anulowanie_tylko_archiwizuje()
        Dim kod = Nowa_Inwentaryzacja("Edytowana")
        Edytuj("W toku")
        ' Ordering by INW_ID puts the row that existed before the edit first and the row the edit
        ' wrote second; both carry the same code.
        Dim wiersze = Tabela("INW_STATUS, INW_Archiwalny", "INW", "INW_Kod = " & kod & " order by INW_ID")
        Assert.Equal(2, wiersze.Rows.Count)
        Assert.True(CBool(wiersze.Rows(0)("INW_Archiwalny")))
        Assert.Equal("W toku", wiersze.Rows(1)("INW_STATUS"))
        Assert.False(CBool(wiersze.Rows(1)("INW_Archiwalny")))

        Wybierz_Inwentaryzacje(kod)
        Edytuj("Anulowana")
        wiersze = Tabela("INW_STATUS, INW_Archiwalny", "INW", "INW_Kod = " & kod & " order by INW_ID")
        ' Cancelling adds no row: there are still two, and the current one is itself archived with
        ' status Anulowana.
        Assert.Equal(2, wiersze.Rows.Count)
        Assert.Equal("Anulowana", wiersze.Rows(1)("INW_STATUS"))
        Assert.True(CBool(wiersze.Rows(1)("INW_Archiwalny")))
    End Sub

    <Fact>
    Public Sub Usuniecie_archiwizuje_inwentaryzacje_z_wierszami_a_calkowicie_je_kasuje()
        Dim kod = Nowa_Inwentaryzacja("Usuwana")
        ' This INWK row lets the test see that deleting the inventory also archives its collector
        ' rows, while the full removal below erases both kinds of row.
        UI(Sub() Tabela_Insert("INWK", "INWK_INW_Kod, INWK_Numer", kod & ",'K9'", "INWK_ID", "INWK_ID", False))
        Klik(Form1.Button_Usun)
        Assert.Equal("Usunięta", Tabela("INW_STATUS", "INW", "INW_Kod = " & kod & " and INW_Archiwalny = 1").Rows(0)(0))
        Assert.True(CBool(Tabela("INWK_Archiwalny", "INWK", "INWK_INW_Kod = " & kod).Rows(0)(0)))

        Dim drugi = Nowa_Inwentaryzacja("Kasowana")
        UI(Sub() Tabela_Insert("INWK", "INWK_INW_Kod, INWK_Numer", drugi & ",'K9'", "INWK_ID", "INWK_ID", False))
        UI(Sub() Form1.TSMI_UsunOpcjeCalkowicie.PerformClick())
        Assert.Equal(0, Tabela("INW_ID", "INW", "INW_Kod = " & drugi).Rows.Count)
        Assert.Equal(0, Tabela("INWK_ID", "INWK", "INWK_INW_Kod = " & drugi).Rows.Count)
    End Sub
End Class
