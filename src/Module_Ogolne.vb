''' <summary>
''' Fills the general-statistics labels on the passed Form1 for the inventory whose code is in the
''' shared _Lista_Inw_KOD, running one Tabela_Select query per figure. Most entry figures come in
''' three versions: all entries, rack 1 (INWE_Skan_Po is 'KOD1' or 'KOD2') and rack 2 (any other
''' INWE_Skan_Po). Every INWM and INWE query skips archived rows. Single-value queries show "Brak
''' danych" when no row comes back, but the figures read from Rows.Count or Rows(0) have no such
''' fallback. The routine ends by storing the INWGS row count in the shared
''' _Liczba_wygenerowanych_stref and displaying it.
''' </summary>
Module Module_Ogolne
    Sub Zakładka_Ogolne(ByVal _Form As Form1)
        Dim _dt As DataTable
        Dim _tmp As Double

        ' The status text is cleared first so that an earlier message does not stay next to the
        ' freshly computed figures.
        _Form.TSL_Status.Text = ""

        ' wyszukuje liczbę zarejestrowanych kodów lokalizacji
        _dt = JK_Biblioteka_3_5.Module_JK_Tabele.Tabela_Select("count(INWM_ID)", "INWM", "INWM_INW_Kod=" & _Lista_Inw_KOD & " and INWM_Archiwalny=0", "", False)
        If _dt.Rows.Count > 0 Then
            _Form.Label8.Text = _dt.Rows(0).Item(0)
        Else
            _Form.Label8.Text = "Brak danych"
        End If


        ' wyszukuje liczbę zarejestrowanych produktów - łącznie
        _dt = JK_Biblioteka_3_5.Module_JK_Tabele.Tabela_Select("sum(INWE_Ilosc)", "INWE", "INWE_INW_Kod=" & _Lista_Inw_KOD & " AND (NOT (INWE_Archiwalny = 1))", "", False)
        If _dt.Rows.Count > 0 Then
            _tmp = JK_Biblioteka_3_5.Module_JK_Funkcje.JK_Null(_dt.Rows(0).Item(0), 0)
            _Form.Label9.Text = _tmp
        Else
            _Form.Label9.Text = "Brak danych"
        End If

        ' wyszukuje liczbę zarejestrowanych produktów na regale 1
        _dt = JK_Biblioteka_3_5.Module_JK_Tabele.Tabela_Select("sum(INWE_Ilosc)", "INWE", "(INWE_Skan_Po='KOD1' or INWE_Skan_Po='KOD2') and INWE_INW_Kod=" & _Lista_Inw_KOD & " AND (NOT (INWE_Archiwalny = 1))", "", False)
        If _dt.Rows.Count > 0 Then
            _tmp = JK_Biblioteka_3_5.Module_JK_Funkcje.JK_Null(_dt.Rows(0).Item(0), 0)
            _Form.Label26.Text = _tmp
        Else
            _Form.Label26.Text = "Brak danych"
        End If

        ' wyszukuje liczbę zarejestrowanych produktów na regale 2
        _dt = JK_Biblioteka_3_5.Module_JK_Tabele.Tabela_Select("sum(INWE_Ilosc)", "INWE", "(INWE_Skan_Po<>'KOD1' and INWE_Skan_Po<>'KOD2') and INWE_INW_Kod=" & _Lista_Inw_KOD & " AND (NOT (INWE_Archiwalny = 1))", "", False)
        If _dt.Rows.Count > 0 Then
            _tmp = JK_Biblioteka_3_5.Module_JK_Funkcje.JK_Null(_dt.Rows(0).Item(0), 0)
            _Form.Label33.Text = _tmp
        Else
            _Form.Label33.Text = "Brak danych"
        End If


        'wyszukuje całkowitą liczbę zarejestrowanych stref
        _Form.Label10.Text = JK_Biblioteka_3_5.Module_JK_Tabele.Tabela_Select("INWE_KOD1", "INWE", "(INWE_INW_Kod = " & _Lista_Inw_KOD & ") AND (NOT (INWE_Archiwalny = 1)) GROUP BY INWE_KOD1", "", False).Rows.Count
        _Form.Label25.Text = JK_Biblioteka_3_5.Module_JK_Tabele.Tabela_Select("INWE_KOD1", "INWE", "(INWE_Skan_Po='KOD1' or INWE_Skan_Po='KOD2') and (INWE_INW_Kod = " & _Lista_Inw_KOD & ") AND (NOT (INWE_Archiwalny = 1)) GROUP BY INWE_KOD1", "", False).Rows.Count
        _Form.Label32.Text = JK_Biblioteka_3_5.Module_JK_Tabele.Tabela_Select("INWE_KOD1", "INWE", "(INWE_Skan_Po<>'KOD1' and INWE_Skan_Po<>'KOD2') and (INWE_INW_Kod = " & _Lista_Inw_KOD & ") AND (NOT (INWE_Archiwalny = 1)) GROUP BY INWE_KOD1", "", False).Rows.Count

        ' wyszukuje całkowitą liczbę zarejestrowanych lokalizacji stref
        _Form.Label11.Text = JK_Biblioteka_3_5.Module_JK_Tabele.Tabela_Select("INWE_Strefa", "INWE", "(INWE_INW_Kod = " & _Lista_Inw_KOD & ") AND (NOT (INWE_Archiwalny = 1))  ", "", False).Rows.Count
        _Form.Label24.Text = JK_Biblioteka_3_5.Module_JK_Tabele.Tabela_Select("INWE_Strefa", "INWE", "(INWE_Skan_Po='KOD1' or INWE_Skan_Po='KOD2') and (INWE_INW_Kod = " & _Lista_Inw_KOD & ") AND (NOT (INWE_Archiwalny = 1))  ", "", False).Rows.Count
        _Form.Label28.Text = JK_Biblioteka_3_5.Module_JK_Tabele.Tabela_Select("INWE_Strefa", "INWE", "(INWE_Skan_Po<>'KOD1' and INWE_Skan_Po<>'KOD2') and (INWE_INW_Kod = " & _Lista_Inw_KOD & ") AND (NOT (INWE_Archiwalny = 1))  ", "", False).Rows.Count

        ' wyszukuje liczbę produktów nie znajdujących się w pliku masterowym
        _dt = JK_Biblioteka_3_5.Module_JK_Tabele.Tabela_Select("count(INWE_ID)", "INWE", "INWE_INW_Kod=" & _Lista_Inw_KOD & " AND (NOT (INWE_Archiwalny = 1)) and INWE_Nazwa='Brak EAN na liście master!'", "", False)
        If _dt.Rows.Count > 0 Then
            _Form.Label12.Text = _dt.Rows(0).Item(0)
        Else
            _Form.Label12.Text = "Brak danych"
        End If

        ' wyszukuje liczbę zarejestrowanych stref przy produktach
        _Form.Label13.Text = JK_Biblioteka_3_5.Module_JK_Tabele.Tabela_Select("count(DISTINCT INWE_Strefa)", "INWE", "(INWE_INW_Kod = " & _Lista_Inw_KOD & ") AND (NOT (INWE_Archiwalny = 1)) ", "", False).Rows(0).Item(0)
        _Form.Label22.Text = JK_Biblioteka_3_5.Module_JK_Tabele.Tabela_Select("count(DISTINCT INWE_Strefa)", "INWE", "(INWE_Skan_Po='KOD1' or INWE_Skan_Po='KOD2') and (INWE_INW_Kod = " & _Lista_Inw_KOD & ") AND (NOT (INWE_Archiwalny = 1)) ", "", False).Rows(0).Item(0)
        _Form.Label23.Text = JK_Biblioteka_3_5.Module_JK_Tabele.Tabela_Select("count(DISTINCT INWE_Strefa)", "INWE", "(INWE_Skan_Po<>'KOD1' and INWE_Skan_Po<>'KOD2') and (INWE_INW_Kod = " & _Lista_Inw_KOD & ") AND (NOT (INWE_Archiwalny = 1)) ", "", False).Rows(0).Item(0)

        ' No condition is passed, so INWGS rows are counted across all inventories, not just
        ' _Lista_Inw_KOD. The alias ile lets the value be read by column name.
        _dt = JK_Biblioteka_3_5.Module_JK_Tabele.Tabela_Select("count(INWGS_ID) as ile", "INWGS", "", "", False)
        If _dt.Rows.Count > 0 Then
            ' The value is kept in the shared variable as well as shown, so it stays available
            ' after this routine returns.
            _Liczba_wygenerowanych_stref = _dt.Rows(0).Item("ile")
        Else
            _Liczba_wygenerowanych_stref = 0
        End If
        _Form.Label20.Text = _Liczba_wygenerowanych_stref
    End Sub
End Module
