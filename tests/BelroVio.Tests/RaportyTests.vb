''' <summary>
''' Checks what the report buttons pass on, by reading the text each report window shows. The tests
''' first set the MASTER data type, then check formulas and parameters in that text. They also check
''' the INWW rows the difference report writes, and the generation and clearing of zones for
''' control.
''' </summary>
Public Class RaportyTests
    ''' <summary>The text of the report window the report stand-in shows, closed after reading.</summary>
    Private Function Raport(ByVal nazwa As String) As String
        ' Matching both the form name and the report file as title keeps a window for another
        ' report from being taken.
        Dim okno = Otwarte(Of Form)(Function(f) f.Name = "Raport" AndAlso f.Text = nazwa)
        Return UI(Function()
                      Dim tekst = okno.Controls(0).Text
                      okno.Close()
                      Return tekst
                  End Function)
    End Function

    <Fact>
    Public Sub Przyciski_raportow_formatu_przekazuja_raport_formule_i_parametry()
        Dim kod = Nowa_Inwentaryzacja("Raporty")
        UI(Sub() Zapisz_INWC("Rodzaj danych MASTER", "Plik stock.txt"))
        Zakladka(7)
        ' With the MASTER data type set to the stock.txt format, both of these buttons must be
        ' visible.
        Assert.True(UI(Function() Form1.Button_Drukuj_Raport31.Visible AndAlso Form1.Button_Drukuj_Raport_CALVIRIX_3.Visible))
        Klik(Form1.Button_Drukuj_Raport_CALVIRIX_3)
        Assert.Contains("totext({INWE.INWE_INW_Kod})=totext(" & kod & ")", Raport("Raport_CALVIRIX_3.rpt"))
        Klik(Form1.Button_Drukuj_Raport31)
        Assert.Contains("kod_inw = " & kod, Raport("Raport31.rpt"))
        Klik(Form1.Button_Drukuj_Raport6)
        Dim kategorie = Raport("Raport6.rpt")
        Assert.Contains("JK_Tytul = Raport kategorii", kategorie)
        Assert.Contains("totext({INW.INW_Kod})=totext(" & kod & ")", kategorie)
    End Sub

    <Fact>
    Public Sub Raport_roznic_bez_rozbicia_rozklada_skany_kodu_na_dostawy_w_INWW()
        Dim kod = Nowa_Inwentaryzacja("Raport różnic")
        UI(Sub()
               Tabela_Insert("INWM", "INWM_INW_Kod, INWM_KOD1, INWM_Ilosc, INWM_DATA, INWM__ID", kod & ",'R1',4,'2026-01-01',301", "INWM_ID", "INWM_ID", False)
               Tabela_Insert("INWM", "INWM_INW_Kod, INWM_KOD1, INWM_Ilosc, INWM_DATA, INWM__ID", kod & ",'R1',3,'2026-02-01',302", "INWM_ID", "INWM_ID", False)
               Tabela_Insert("INWE", "INWE_INW_Kod, INWE_KOD1, INWE_Ilosc", kod & ",'R1',10", "INWE_ID", "INWE_ID", False)
               Tabela_Insert("INWM", "INWM_INW_Kod, INWM_KOD1, INWM_Ilosc, INWM_DATA, INWM__ID", kod & ",'R2',2,'2026-01-01',303", "INWM_ID", "INWM_ID", False)
               Tabela_Insert("INWM", "INWM_INW_Kod, INWM_KOD1, INWM_Ilosc, INWM_DATA, INWM__ID", kod & ",'R2',6,'2026-02-01',304", "INWM_ID", "INWM_ID", False)
               Tabela_Insert("INWE", "INWE_INW_Kod, INWE_KOD1, INWE_Ilosc", kod & ",'R2',2", "INWE_ID", "INWE_ID", False)
               ' The registry switch puts the difference report in its no-split mode, and the
               ' MASTER data type is set to the dBase format before the press.
               Rejestr_Zapisz("Raport różnic bez rozbicia <Tak/Nie>", "Tak")
               Zapisz_INWC("Rodzaj danych MASTER", "Plik RP....")
           End Sub)
        Zakladka(7)
        Klik(Form1.Button_Drukuj_Raport32_1)
        Assert.Contains("{INWM.INWM_INW_Kod}=" & kod, Raport("Raport32_2.rpt"))
        Dim inww = Tabela("INWW_IDKZAK, INWW_ILFAKT", "INWW", "1=1 order by INWW_IDKZAK").Rows.Cast(Of DataRow).Select(Function(r) r(0) & "=" & CDec(r(1)).ToString("0.###"))
        ' R1 has master quantities 4 and 3 with 10 scanned and expects 4 and 6, so the 3 extra go
        ' to the later row 302. R2 has 2 and 6 with 2 scanned and expects 0 and 2, so the later
        ' row 304 takes them. The query has no inventory filter, so INWW must hold only these four
        ' rows.
        Assert.Equal({"301=4", "302=6", "303=0", "304=2"}, inww)
    End Sub

    <Fact>
    Public Sub Generowanie_stref_do_kontroli_losuje_30_procent_zakresu_a_kasowanie_je_usuwa()
        Dim kod = Nowa_Inwentaryzacja("Strefy kontrolne")
        UI(Sub()
               Zapisz_INWC("Rodzaj danych MASTER", "Plik RP....")
               For i = 1 To 10
                   ' This makes ten zones, 501 to 510, each with range 501 to 510; for i = 1 the
                   ' code is S plus 501 in five digits, S00501.
                   Tabela_Insert("INWS", "INWS_INW_Kod, INWS_Numer, INWS_KodStrefy, INWS_od, INWS_do", kod & "," & (500 + i) & ",'S" & (500 + i).ToString("00000") & "',501,510", "INWS_ID", "INWS_ID", False)
               Next
           End Sub)
        Zakladka(1)
        Dim c = Zacznij(Sub() Form1.Button12.PerformClick())
        ' Answer 2 to the delete question, whose text starts with a line break, must leave INWGS
        ' empty; the count has no inventory filter.
        Assert.Equal("|Czy skasować poprzednie strefy?!", Odpowiedz(2).Replace(vbCrLf, "|"))
        c.Czekaj()
        Assert.Equal(0, Tabela("INWGS_ID", "INWGS", "").Rows.Count)
        c = Zacznij(Sub() Form1.Button10.PerformClick())
        Assert.Equal("Wygenerowano 3 stref do kontroli.", Odpowiedz())
        c.Czekaj()
        ' Three distinct numbers out of ten zones is the 30 percent, each inside 501 to 510, and
        ' Label20 shows the same count.
        Dim numery = Tabela("INWGS_Numer", "INWGS", "").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToList
        Assert.Equal(3, numery.Distinct.Count)
        Assert.All(numery, Sub(n) Assert.InRange(n, 501, 510))
        Assert.Equal("3", UI(Function() Form1.Label20.Text))
    End Sub

    <Fact>
    Public Sub Protokol_poinwentaryzacyjny_przekazuje_date_uwagi_i_odpowiedzi()
        Nowa_Inwentaryzacja("Protokół")
        UI(Sub() Zapisz_INWC("Rodzaj danych MASTER", "Plik RP...."))
        Zakladka(7)
        UI(Sub()
               Form1.DateTimePicker1.Value = New Date(2026, 4, 1)
               Form1.TextBox1.Text = "Bez uwag"
               Form1.CheckBox1.Checked = True
               Form1.CheckBox2.Checked = False
               Form1.CheckBox5.Checked = False
               Form1.CheckBox8.Checked = True
               Form1.Button_Drukuj_Raport_Protokol.PerformClick()
           End Sub)
        Dim tekst = Raport("Raport4.rpt")
        ' Each name = value pair must appear in the report text, with the picker date in
        ' year-month-day form.
        For Each p In {"data = 2026-04-01", "uwagi = Bez uwag", "w1 = 1", "w2 = 0", "w7 = 0", "w8 = 1"}
            Assert.Contains(p, tekst)
        Next
    End Sub
End Class
