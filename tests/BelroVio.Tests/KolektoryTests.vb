''' <summary>
''' Exercises one inventory's collector list through the main form. Collectors are saved through the
''' collector window, then filtered, edited, deleted and fully removed, and finally a row put
''' straight into INWK for the source inventory is copied into a second inventory. Zapisz_Kolektor
''' serves both adding and editing, and Kolektory reads the number column back after each step.
''' </summary>
Public Class KolektoryTests
    Private Function Kolektory() As List(Of String)
        Return Kolumna(Form1.DGV_Kolektory, "DGV_Kolektory_Numer")
    End Function

    Private Sub Zapisz_Kolektor(ByVal przycisk As Button, ByVal numer As String, ByVal opis As String)
        ' Pressing through Zacznij lets the test fill the window that Otwarte returns while the
        ' press is still running; Czekaj then waits for the press to end.
        Dim c = Zacznij(Sub() przycisk.PerformClick())
        Dim okno = Otwarte(Of Form_Kolektory)()
        UI(Sub()
               okno.TextBox_Numer.Text = numer
               okno.TextBox_Opis.Text = opis
               okno.Button_Zapisz.PerformClick()
           End Sub)
        c.Czekaj()
    End Sub

    <Fact>
    Public Sub Kolektory_dodanie_filtr_edycja_usuniecie_i_kopiowanie()
        Dim zrodlo = Nowa_Inwentaryzacja("Kolektory źródło")
        Zakladka(2)
        Zapisz_Kolektor(Form1.Button_Dodaj, "K01", "Pierwszy")
        Zapisz_Kolektor(Form1.Button_Dodaj, "K02", "Drugi")
        Assert.Equal({"K01", "K02"}, Kolektory())
        Filtruj("02")
        Assert.Equal({"K02"}, Kolektory())
        Klik(Form1.Button_FiltrujKsuj)

        Zaznacz(Form1.DGV_Kolektory, 0)
        Zapisz_Kolektor(Form1.Button_Edytuj, "K01", "Zmieniony")
        Assert.Equal({"Zmieniony", "Drugi"}, Kolumna(Form1.DGV_Kolektory, "DGV_Kolektory_Opis"))
        Zaznacz(Form1.DGV_Kolektory, 1)
        Klik(Form1.Button_Usun)
        Assert.Equal({"K01"}, Kolektory())
        Zaznacz(Form1.DGV_Kolektory, 0)
        UI(Sub() Form1.TSMI_UsunOpcjeCalkowicie.PerformClick())
        Assert.Empty(Kolektory())
        Assert.Equal(2, Tabela("INWK_ID", "INWK", "INWK_INW_Kod = " & zrodlo).Rows.Count)

        UI(Sub() Tabela_Insert("INWK", "INWK_INW_Kod, INWK_Numer, INWK_Opis", zrodlo & ",'K05','Do kopii'", "INWK_ID", "INWK_ID", False))
        Nowa_Inwentaryzacja("Kolektory cel")
        Zakladka(2)
        Kopiuj_Z(zrodlo)
        Assert.Equal({"K05"}, Kolektory())
    End Sub
End Class
