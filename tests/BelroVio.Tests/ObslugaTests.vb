''' <summary>
''' Checks the backup tab. A backup appears both as a file and as a list entry, and restoring it
''' drops an inventory created afterwards. Deleting the backup removes both the entry and the file.
''' </summary>
Public Class ObslugaTests
    Private Function Kopie() As List(Of String)
        Return Kolumna(Form1.DGV_Kopia, "DGV_Kopia_Nazwa")
    End Function

    <Fact>
    Public Sub Kopia_bazy_przywrocenie_jej_i_usuniecie_pliku_kopii()
        Nowa_Inwentaryzacja("Przed kopią")
        Zakladka(8)
        Dim przed = Kopie.Count
        Klik(Form1.Button_SQL_BackUp)
        ' Single requires exactly one entry with this prefix, so no earlier backup of that name
        ' may remain in the list.
        Dim kopia = Kopie.Single(Function(k) k.StartsWith("BelroVio_"))
        Assert.Equal(przed + 1, Kopie.Count)
        Assert.True(File.Exists(Path.Combine(Katalog, "kopie", kopia)))
        Assert.Equal(UI(Function() Rejestr_Odczytaj("Data ostatniej kopii")), UI(Function() Form1.Label_DataKopii.Text))

        Dim po = Nowa_Inwentaryzacja("Po kopii")
        Zakladka(8)
        Zaznacz(Form1.DGV_Kopia, Kopie.IndexOf(kopia))
        Klik(Form1.Button_SQL_Restore)
        Assert.Equal(0, Tabela("INW_ID", "INW", "INW_Kod = " & po).Rows.Count)
        Assert.DoesNotContain("Po kopii", Kolumna(Form1.DGV_Lista_INW, "DGV_Lista_INW_Firma"))
        Assert.Contains("Przed kopią", Kolumna(Form1.DGV_Lista_INW, "DGV_Lista_INW_Firma"))

        Zaznacz(Form1.DGV_Kopia, Kopie.IndexOf(kopia))
        Klik(Form1.Button_Usun)
        Assert.DoesNotContain(kopia, Kopie())
        Assert.False(File.Exists(Path.Combine(Katalog, "kopie", kopia)))
    End Sub
End Class
