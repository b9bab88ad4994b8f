''' <summary>
''' Checks the figures on tab 1 for a fresh stock-take: it writes master rows, scan rows and one
''' INWGS number straight into the tables on the UI thread, opens the tab, which refreshes it, and
''' compares the labels with counts and sums of that data.
''' </summary>
Public Class DaneOgolneTests
    <Fact>
    Public Sub Dane_ogolne_licza_kody_ilosci_wg_regalow_strefy_i_pozycje_spoza_listy()
        Dim kod = Nowa_Inwentaryzacja("Dane ogólne")
        UI(Sub()
               Tabela_Insert("INWM", "INWM_INW_Kod, INWM_KOD1, INWM_Nazwa, INWM_Ilosc", kod & ",'590','A',1", "INWM_ID", "INWM_ID", False)
               Tabela_Insert("INWM", "INWM_INW_Kod, INWM_KOD1, INWM_Nazwa, INWM_Ilosc, INWM_Archiwalny", kod & ",'591','B',1,1", "INWM_ID", "INWM_ID", False)
               For Each w In {"'590',2,'S00001','KOD1','A'", "'590',3,'S00002','KOD2','A'", "'777',4,'S00002','KK','Brak EAN na liście master!'"}
                   Tabela_Insert("INWE", "INWE_INW_Kod, INWE_KOD1, INWE_Ilosc, INWE_Strefa, INWE_Skan_Po, INWE_Nazwa", kod & "," & w, "INWE_ID", "INWE_ID", False)
               Next
               ' The INWGS insert gives no stock-take code, so the table is cleared first, leaving
               ' 7 as its only number whatever earlier tests stored.
               Tabela_WykonajPolecenie("delete from INWGS")
               Tabela_Insert("INWGS", "INWGS_Numer", "7", "INWGS_ID", "INWGS_ID", False)
           End Sub)
        Zakladka(1)
        UI(Sub()
               Assert.Equal("1", Form1.Label8.Text)
               ' 9 is 2+3+4, all three scan rows. In the next two checks, 5 is the two rows with
               ' code 590, which is on the master list, and 4 is the row with 777, which is not.
               Assert.Equal(9.0, CDbl(Form1.Label9.Text))
               Assert.Equal(5.0, CDbl(Form1.Label26.Text))
               Assert.Equal(4.0, CDbl(Form1.Label33.Text))
               Assert.Equal("2", Form1.Label10.Text)
               Assert.Equal("2", Form1.Label13.Text)
               Assert.Equal("1", Form1.Label23.Text)
               Assert.Equal("1", Form1.Label12.Text)
               Assert.Equal("1", Form1.Label20.Text)
           End Sub)
    End Sub
End Class
