''' <summary>
''' Seeds scans in several zones that share a prefix built from the inventory code, then filters the
''' control tab by that prefix. It checks each zone's agreement text and row colour in the order the
''' grid shows them.
''' </summary>
Public Class KontrolnyTests
    <Fact>
    Public Sub Skany_kontrolne_wg_strefy_z_tekstem_zgodnosci_kolorami_i_filtrem()
        Dim kod = Nowa_Inwentaryzacja("Kontrolne")
        Dim strefa = "K" & kod & "-"
        UI(Sub()
               ' Each string closes the zone literal and supplies the zone suffix, quantity and
               ' INWE_Skan_Po, so for code 7 the first one becomes 7,'590','K7-1',5,'KOD1'.
               For Each w In {"1',5,'KOD1", "1',5,'KK", "1',4,'KB", "2',2,'KK", "3',3,'KOD1", "3',3,'KK", "3',3,'KB"}
                   Tabela_Insert("INWE", "INWE_INW_Kod, INWE_KOD1, INWE_Strefa, INWE_Ilosc, INWE_Skan_Po", kod & ",'590','" & strefa & w & "'", "INWE_ID", "INWE_ID", False)
               Next
               ' The negated code files this zone 4 row outside the inventory, and zone 4 is
               ' absent from the expected rows.
               Tabela_Insert("INWE", "INWE_INW_Kod, INWE_KOD1, INWE_Strefa, INWE_Ilosc, INWE_Skan_Po", -kod & ",'590','" & strefa & "4',1,'KK'", "INWE_ID", "INWE_ID", False)
               Form1.TextBox_Filtruj.Text = strefa
           End Sub)
        Zakladka(9)
        Klik(Form1.Button_Filtruj)
        Dim wiersze = UI(Function() Form1.DGV_Kontrolny.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("DGV_Kontrolny_Strefa").Value & "|" & r.Cells("DGV_Kontrolny_Zgodnosc").Value).ToList)
        Assert.Equal({strefa & "2|brak zwykłego skanu", strefa & "1|zgodne KK", strefa & "3|zgodne KK i KB"}, wiersze)
        UI(Sub() Form1.DGV_Kontrolny.Refresh())
        Assert.Equal(Drawing.Color.DarkRed, UI(Function() Form1.DGV_Kontrolny.Rows(0).DefaultCellStyle.ForeColor))
        Assert.Equal(Drawing.Color.BlueViolet, UI(Function() Form1.DGV_Kontrolny.Rows(1).DefaultCellStyle.ForeColor))
        Assert.Equal(Drawing.Color.GreenYellow, UI(Function() Form1.DGV_Kontrolny.Rows(2).DefaultCellStyle.BackColor))
        Klik(Form1.Button_FiltrujKsuj)
    End Sub
End Class
