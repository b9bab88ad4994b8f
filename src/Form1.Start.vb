' Sets up the main form and routes the Import button by the selected tab. The constructor fills
' the shared list of extra parameters with defaults, sets up the connection and the
' registry-backed database name, then calls Tabele(). Load attaches footer helpers and a row-style
' handler to the grids, then clears _load. Button_Import_Click picks an import or refresh routine
' from TabControl1.SelectedIndex.
Imports JK_Biblioteka_3_5
Imports JK_Biblioteka_3_5.JK_Module1
Imports JK_Biblioteka_3_5.Module_JK_Tabele
Imports JK_Biblioteka_3_5.JK_Rejestry

Partial Public Class Form1

    ''' <summary>
    ''' Stays True from construction until Form1_Load finishes, so other handlers can tell that
    ''' startup is still running.
    ''' </summary>
    Public _load As Boolean = True
    Public _czy_Odswiez_DGV_Lista_INW As Boolean = False
    Dim _czy_PageEnter As Boolean = False
    Dim _czy_PageEnter_powrot As Boolean = False
    ''' <summary>
    ''' Each saved grid scroll position, like Last_Page below, starts at -1.
    ''' </summary>
    Dim pom_DGV_Master_Scroll As Integer = -1
    Dim pom_DGV_Lista_INW_Scroll As Integer = -1
    Dim pom_DGV_Kolektory_Scroll As Integer = -1
    Dim pom_DGV_Lista_Stref_Scroll As Integer = -1
    Dim pom_DGV_Lista_Osob_Scroll As Integer = -1
    Dim pom_DGV_Inwent_Scroll As Integer = -1
    Dim pom_DGV_Kontrolny_Scroll As Integer = -1
    Dim pom_DGV_Kopia_Scroll As Integer = -1
    Dim Last_Page As Integer = -1

    Sub New()

        InitializeComponent()

        ' Replaces any earlier list with a new ArrayList. Each entry is a two-element string array
        ' holding a label and its default value.
        JK_Module1.DGV_Par_Dodatkowe = New ArrayList
        JK_Module1.DGV_Par_Dodatkowe.Add(New String() {"Ścieżka do folderu kopii zapasowych", "C:\"})
        JK_Module1.DGV_Par_Dodatkowe.Add(New String() {"Ścieżka do folderu plików wynikowych inwentaryzacji", "C:\"})
        JK_Module1.DGV_Par_Dodatkowe.Add(New String() {"Ścieżka do folderu plików dla kolektorów", "C:\"})
        JK_Module1.DGV_Par_Dodatkowe.Add(New String() {"Wielkość czcionki dla tabeli", "10"})
        JK_Module1.DGV_Par_Dodatkowe.Add(New String() {"Plik wynikowy: 1 - MsSQL, 2 - Firebird", "2"})

        JK_Module1.DGV_Par_Dodatkowe.Add(New String() {"Sumowanie pierwszej dostawy <Tak/Nie>", "Tak"})
        JK_Module1.DGV_Par_Dodatkowe.Add(New String() {"Raport różnic bez rozbicia <Tak/Nie>", "Tak"})
        JK_Module1.DGV_Par_Dodatkowe.Add(New String() {"bez_2_ean <Tak/Nie>", "Tak"})

        JK_Module1.DGV_Par_Dodatkowe.Add(New String() {"Pole dodatkowe", "NRTOW"})

        JK_Funkcje_Graficzne.JK_Dodaj_Handler_MouseEnter_Leave(Me)
        JK_Status_Bar.Visible = True

        JK_Ikona_Programu = My.Resources._32x32

        _Wspolpraca_Z_Optima = False
        _Wspolpraca_Z_Subiekt = False
        Ustal_Connection(Me)
        ' Writes the current Serwer_Baza value under Serwer_Baza_Akronim and reads it back, so the
        ' acronym is reset to the server database name on every start.
        Rejestr_Zapisz("Serwer_Baza_Akronim", Rejestr_Odczytaj("Serwer_Baza"))
        _Serwer_Baza_Akronim = Rejestr_Odczytaj("Serwer_Baza_Akronim")

        ' Assigned before Tabele() is called.
        __OPT_Baza = _Serwer_Baza_Akronim
        Tabele()

        ' If Tag compares equal to False after the calls above, End stops the whole application
        ' here.
        If Me.Tag = False Then End
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        footer_DGV_Master = New JK_DGV_Header_Footer_Class.JK_DGV_Header_Footer(DGV_Master)
        footer_DGV_Inwent = New JK_DGV_Header_Footer_Class.JK_DGV_Header_Footer(DGV_Inwent)
        footer_DGV_Kontrolny = New JK_DGV_Header_Footer_Class.JK_DGV_Header_Footer(DGV_Kontrolny)
        footer_DGV_Lista_Osob = New JK_DGV_Header_Footer_Class.JK_DGV_Header_Footer(DGV_Lista_Osob)
        footer_DGV_Lista_Stref = New JK_DGV_Header_Footer_Class.JK_DGV_Header_Footer(DGV_Lista_Stref)
        ' DGV_Lista_INW and DGV_Kolektory get the row-style handler but no footer helper.
        For Each dgv In {DGV_Lista_INW, DGV_Kolektory, DGV_Lista_Stref, DGV_Lista_Osob, DGV_Master, DGV_Inwent, DGV_Kontrolny}
            AddHandler dgv.DataBindingComplete, AddressOf DGV_Wlasny_Styl_Wierszy
        Next
        _load = False
    End Sub

    Private Sub Button_Import_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Import.Click
        ' Tabs 1, 7 and 8 do nothing.
        Select Case TabControl1.SelectedIndex
            Case 0 'inwentaryzacje
                Odswiez_DGV_Lista_INW()
            Case 1 'ceny
            Case 2 'kolektory
                Odswiez_DGV_Kolektory(Me)
            Case 3 'strefy
                Odswiez_DGV_Strefy(Me)
            Case 4 'osoby
                ' The refresh timer is switched off before the import and is not switched back on
                ' in this handler.
                Timer_Odswiez.Enabled = False
                import_XLS_Osoby()
                Odswiez_DGV_Osoby(Me)
            Case 5 'master
                Timer_Odswiez.Enabled = False
                Dim Nowe_okno As New Form_Import
                Nowe_okno.ShowDialog(Me)
                ' The dialog is disposed once ShowDialog returns, and only then is the master grid
                ' reloaded.
                Nowe_okno.Dispose()
                Odswiez_DGV_Master(Me)
            Case 6 'inwentaryzacja
                import_Skanow(Me)
                Odswiez_DGV_Inwent(Me)
            Case 7 'rozliczenie
            Case 8
            Case 9 'kontrolny
                Odswiez_DGV_Kontrolny(Me)
        End Select
    End Sub

End Class
