Public Class StartTests
    <Fact>
    Public Sub Pierwszy_start_tworzy_tabele_i_widoki_i_otwiera_liste_inwentaryzacji()
        Dim obiekty = Tabela("name", "sys.objects", "type in (N'U', N'V')").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToList
        For Each nazwa In {"INW", "INWC", "INWE", "INWGS", "INWGS1", "INWI", "INWK", "INWM", "INWO", "INWS", "INWW", "INWW2", "View_INWE", "View_INWO", "View_INWS", "View_Kontrolny", "View_Kontrolny1"}
            Assert.Contains(nazwa, obiekty)
        Next
        Assert.Equal("Lista inwentaryzacji", UI(Function() Form1.TabControl1.SelectedTab.Text))
        Assert.True(UI(Function() Form1.Visible))
    End Sub
End Class
