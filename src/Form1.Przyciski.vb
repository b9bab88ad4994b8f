' Handles the main form's toolbar buttons and tab changes. Each button handler branches on
' TabControl1.SelectedIndex, so the active tab decides which table, dialog or file is acted on.
' Add and Edit set a new-or-existing flag on a dialog, show it modally and refresh the tab's grid
' only when it returns OK. Delete marks rows as archived and does not remove them, except on tab
' 8, where it deletes a backup file. Fields such as _Lista_Inw_KOD and _Lista_Inw_ID identify the
' current inventory and are read by the export and delete branches, while TabPage_Enter resets the
' buttons and requires an inventory selection before most tabs can be used.
Imports JK_Biblioteka_3_5.module_jk_progres
Imports JK_Biblioteka_3_5.Form_Komunikat_Module
Imports JK_Biblioteka_3_5.Module_JK_Tabele
Imports JK_Biblioteka_3_5.Module_JK_DGV
Imports JK_Biblioteka_3_5.Module_JK_Funkcje
Imports JK_Biblioteka_3_5.JK_Rejestry
Imports System.Data.SqlServerCe

Partial Public Class Form1

    ''' <summary>
    ''' Tabs 0, 2 and 3 only refresh their grids, tab 4 writes the people list to a text file, tab 5
    ''' writes the master list to a text file or to a local SQL CE database, and tab 6 hands off to
    ''' Zapisz_Wynikowy.
    ''' </summary>
    Private Sub Button_Eksport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Eksport.Click

        Select Case TabControl1.SelectedIndex

            Case 0  'LISTA INWENTARYZACJI

                Odswiez_DGV_Lista_INW()

            Case 1  'LISTA INWENTARYZACJI EDYCJA

            Case 2  'Kolektory

                Odswiez_DGV_Kolektory(Me)

            Case 3  'Strefy

                Odswiez_DGV_Strefy(Me)

            Case 4  'Osoby

                Dim staryTextProgresu As String
                ' The current progress text is kept so it can be put back once the export
                ' finishes.
                staryTextProgresu = _status.Label.Text

                _status.Label.Text = "Eksport listy osób dla kolektora..."
                JK_Progres_Pokaz_Center_Form(Me, _status)

                ' Only non-archived people rows of the current inventory are read; _Lista_Inw_KOD
                ' is placed into the filter unquoted.
                Dim DT As DataTable = Tabela_Select("*", "INWO", "INWO_INW_Kod=" & _Lista_Inw_KOD & " and INWo_Archiwalny=0", "", False)

                Dim StrukturaTXT = ""

                ' adres_ is joined straight to file names below with no separator added.
                Dim adres_ = JK_LastChar(CStr(Rejestr_Odczytaj("Ścieżka do folderu plików dla kolektorów")), "\")

                'Tworze plik metodą StreamWriter
                Dim plik_ As String = (adres_ & TabControl1.SelectedTab.Text.Replace(" ", "_") & "_" & _Lista_Inw_KOD & "_" & Format(Now, "yyyyMMdd_HHmmss") & ".txt").ToString
                ' The name is the tab caption with spaces turned into underscores, then the
                ' inventory code and a timestamp to the second. For example, caption "Osoby" with
                ' code 12 gives Osoby_12_yyyyMMdd_HHmmss.txt. The StreamWriter(String) constructor
                ' overwrites any existing file of that name.
                Dim sr As System.IO.StreamWriter = New System.IO.StreamWriter(plik_)

                For Each row As DataRow In DT.Rows

                    ' DoEvents on each row keeps the window painting during the export, but it
                    ' also lets other UI events run before the loop ends.
                    My.Application.DoEvents()

                    ' Each line holds inventory code#surname#document number, in the order of the
                    ' rows in DT.
                    StrukturaTXT = row("INWo_INW_Kod") & "#" & row("INWO_Nazwisko") & "#" & row("INWO_NrDok")

                    sr.WriteLine(StrukturaTXT)
                Next

                ' Flush is called before Close, and the variable is cleared afterwards.
                sr.Flush()
                sr.Close()
                'Zwolnij zasoby
                sr = Nothing

                _status.Label.Text = staryTextProgresu

                JK_Progres_Ukryj(_status)

                ' The people grid is refreshed after the file is written.
                Odswiez_DGV_Osoby(Me)

                Komunikat("Zielone", "ICO_Informacja", "Uwaga!", "Plik z listą osób (inwentaryzacji " & _Lista_Inw_KOD & ") został zapisany w lokalizacji:||" & _
                          plik_, "", "ICO_OK", "", "", True)

            Case 5  'Master

                Dim staryTextProgresu As String
                staryTextProgresu = _status.Label.Text

                _status.Label.Text = "Eksport listy master dla kolektora..."
                JK_Progres_Pokaz_Center_Form(Me, _status)

                Dim DT As DataTable = Tabela_Select(" DISTINCT INWM_KOD1, INWM__ID_TOWARU   ", "INWM", "INWM_INW_Kod=" & _Lista_Inw_KOD & " and INWM_Archiwalny<>1", "", False)

                Dim adres_ = JK_LastChar(CStr(Rejestr_Odczytaj("Ścieżka do folderu plików dla kolektorów")), "\")

                ' DT now holds the distinct KOD1, KOD2, DATA triples of the inventory's
                ' non-archived master rows, and both export branches below iterate it.
                DT = Tabela_Select(" DISTINCT INWM_KOD1, INWM_KOD2, INWM_DATA", "INWM", "INWM_INW_Kod = " & _Lista_Inw_KOD & " and INWM_Archiwalny <> 1", "", False)
                Dim rec As Integer = 0
                ' This counter throttles UI updates. It rises to 201 and then resets, so the label
                ' and DoEvents run at rec 201, 402, 603 and so on, not on every row.
                Dim kod_zabezpieczajacy_ProgresBara As Integer = 0

                ' A result of OK leads to the text-file branch, and any other result leads to the
                ' database branch. The row count shown is DT.Rows.Count.
                If Komunikat("Czerwone", "ICO_Pytanie", "Uwaga", "Towarów do zapisania: " & DT.Rows.Count & "||Jaki typ działania wykonać?", "Zapisać do pliku TXT", "", "Zapisać do bazy", "", True) <> DialogResult.OK Then

                    ' The database is the AppDatabase1.sdf file in the application folder. It is
                    ' filled here and then copied to the collector folder.
                    Dim conn As SqlCeConnection = New SqlCeConnection("Data Source=" & JK_LastChar(My.Application.Info.DirectoryPath, "\") & "AppDatabase1.sdf")
                    Try
                        conn.Open()
                        Dim Command1 As SqlCeCommand = conn.CreateCommand

                        ' The master table is emptied first, so the copied file holds only the
                        ' rows written in this export.
                        Command1 = New SqlCeCommand("Delete From master", conn)

                        If conn.State = ConnectionState.Closed Then conn.Open()
                        Command1.ExecuteNonQuery()

                        For Each r As DataRow In DT.Rows
                            ' rec numbers the rows from 1 in DT order and is stored as m_idrec, so
                            ' the ids run 1..N for each export.
                            rec = rec + 1
                            kod_zabezpieczajacy_ProgresBara = kod_zabezpieczajacy_ProgresBara + 1

                            If kod_zabezpieczajacy_ProgresBara > 200 Then
                                _status.Label.Text = "Eksport listy master dla kolektora (" & rec & ")"
                                kod_zabezpieczajacy_ProgresBara = 0
                                My.Application.DoEvents()
                            End If

                            ' A new parameterised command is built for each row. Prefixing "" &
                            ' turns a DBNull column value into an empty string before it is bound.
                            Command1 = New SqlCeCommand("Insert Into master ( m_kod1,  m_kod2, m_idrec, m_data) Values(@kod1, @kod2, @idrec, @data)", conn)
                            Command1.Parameters.AddWithValue("@kod1", "" & r("INWM_KOD1"))
                            Command1.Parameters.AddWithValue("@kod2", "" & r("INWM_KOD2"))
                            Command1.Parameters.AddWithValue("@idrec", rec)
                            ' m_data gets the default string form of INWM_DATA, unlike the fixed
                            ' yyyy-MM-dd format used in the text branch.
                            Command1.Parameters.AddWithValue("@data", "" & r("INWM_DATA"))

                            Command1.ExecuteNonQuery()
                        Next
                    Catch ex As Exception
                        Dim temp_data As Object = ""
                        ' If any step throws, the error is shown and nothing is copied; Finally
                        ' still closes the connection.
                        _status.Label.Text = staryTextProgresu
                        ' Exit Sub below skips the progress reset and grid refresh at the end of
                        ' the case, so the label and progress display are restored here. The
                        ' master grid is not refreshed on this path.
                        JK_Progres_Ukryj(_status)
                        Komunikat("Czerwone", "ICO_Uwaga", "Błąd", "Baza master dla kolektora nie została zapisana!||" & Komunikat_Podziel(ex.Message, "|"), "", "ICO_OK", "", "", True)
                        Exit Sub
                    Finally
                        ' Closing here releases the .sdf file before FileCopy reads it.
                        conn.Close()
                    End Try
                    ' The copy runs only when the Try block finished without an exception. The
                    ' target name is always AppDatabase1.sdf, unlike the timestamped text files.
                    FileCopy(JK_LastChar(My.Application.Info.DirectoryPath, "\") & "AppDatabase1.sdf", adres_ & "AppDatabase1.sdf")

                    Komunikat("Zielone", "ICO_Informacja", "Uwaga!", "Plik bazy master inwentaryzacji " & _Lista_Inw_KOD & " dla kolektora został zapisany w lokalizacji:||" & _
                              adres_ & "AppDatabase1.sdf", "", "ICO_OK", "", "", True)

                Else

                    Dim StrukturaTXT As String

                    StrukturaTXT = ""
                    ' The text variant is named Kol_<code>_<timestamp>.txt in the same folder.
                    Dim plik_Kol As String = (adres_ & "Kol_" & _Lista_Inw_KOD & "_" & Format(Now, "yyyyMMdd_HHmmss") & ".txt").ToString
                    Dim sr_Kol As System.IO.StreamWriter = New System.IO.StreamWriter(plik_Kol)

                    For Each row As DataRow In DT.Rows
                        rec = rec + 1
                        kod_zabezpieczajacy_ProgresBara = kod_zabezpieczajacy_ProgresBara + 1

                        If kod_zabezpieczajacy_ProgresBara > 200 Then
                            _status.Label.Text = "Eksport listy master dla kolektora (" & rec & ")"
                            kod_zabezpieczajacy_ProgresBara = 0
                            My.Application.DoEvents()
                        End If

                        ' Each line is a constant 1, KOD1, an empty field, KOD2, the running
                        ' number and the date. For example, KOD1 "590123", KOD2 "A1" and rec 3
                        ' give "1#590123##A1#3#yyyy-MM-dd", with the date in that pattern.
                        StrukturaTXT = "1#" & row("INWM_KOD1") & "#" & "" & "#" & row("INWM_KOD2") & "#" & rec & "#" & Format(row("INWM_DATA"), "yyyy-MM-dd")

                        sr_Kol.WriteLine(StrukturaTXT)

                        ' Flushing after every line writes each row out before the next is built,
                        ' so lines written so far reach the file even if a later row fails.
                        sr_Kol.Flush()

                    Next

                    sr_Kol.Close()
                    sr_Kol = Nothing

                    Komunikat("Zielone", "ICO_Informacja", "Uwaga!", "Plik master inwentaryzacji " & _Lista_Inw_KOD & " dla kolektora został zapisany w lokalizacji:||" & _
                              plik_Kol, "", "ICO_OK", "", "", True)

                End If

                ' Both branches reach this point on success, and only then is the saved progress
                ' text restored and the grid reloaded.
                _status.Label.Text = staryTextProgresu

                JK_Progres_Ukryj(_status)
                Odswiez_DGV_Master(Me)

            Case 6  'Wynikowy

                Zapisz_Wynikowy()

            Case 7  'Raporty


            Case 8  'Instrukcje

            Case 9  'Kontrolny

        End Select

    End Sub

    ''' <summary>
    ''' Each tab sets its dialog's "new" flag to True before ShowDialog, so a False value left by an
    ''' earlier Edit is not reused. Tab 8 instead triggers the backup button.
    ''' </summary>
    Private Sub Button_Dodaj_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Dodaj.Click

        Select Case TabControl1.SelectedIndex

            Case 0  'LISTA INWENTARYZACJI

                Form_Lista_INW._czy_Nowa_Inw = True
                Form_Lista_INW._Firma = ""
                ' An empty company and ID -1 tell the inventory dialog that there is no existing
                ' inventory to load.
                Form_Lista_INW._Inw_ID = -1

                If Form_Lista_INW.ShowDialog(Me) = DialogResult.OK Then Odswiez_DGV_Lista_INW()

            Case 1  'LISTA INWENTARYZACJI EDYCJA


            Case 2  'Kolektory

                Form_Kolektory._czy_Nowy_Kolektor = True
                If Form_Kolektory.ShowDialog(Me) = DialogResult.OK Then Odswiez_DGV_Kolektory(Me)

            Case 3  'Strefy

                Form_Strefy._czy_Nowa_Strefa = True
                If Form_Strefy.ShowDialog(Me) = DialogResult.OK Then Odswiez_DGV_Strefy(Me)

            Case 4  'Osoby

                Form_Osoby._czy_Nowa_Osoba = True
                If Form_Osoby.ShowDialog(Me) = DialogResult.OK Then Odswiez_DGV_Osoby(Me)

            Case 5  'Master

                Form_Master._czy_Nowy_Master = True
                If Form_Master.ShowDialog(Me) = DialogResult.OK Then Odswiez_DGV_Master(Me)

            Case 6  'Wynikowy

                Form_INWE._czy_Nowa_Pozycja = True
                If Form_INWE.ShowDialog(Me) = DialogResult.OK Then Odswiez_DGV_Inwent(Me)


            Case 7  'Raporty

            Case 8  'Instrukcje

                Button_SQL_BackUp.PerformClick()

            Case 9  'Kontrolny

        End Select

    End Sub

    ''' <summary>
    ''' Every tab checks for a selection in DGV_Lista_INW, not in its own grid, so with no inventory
    ''' row selected this handler does nothing.
    ''' </summary>
    Private Sub Button_Edytuj_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Edytuj.Click

        If DGV_Lista_INW.SelectedCells.Count > 0 Then

            Select Case TabControl1.SelectedIndex

                Case 0  'LISTA INWENTARYZACJI

                    Form_Lista_INW._czy_Nowa_Inw = False
                    ' The company is read from the row of the first selected cell and trimmed,
                    ' while the ID comes from _Lista_Inw_ID.
                    Form_Lista_INW._Firma = DGV_Lista_INW.Rows(DGV_Lista_INW.SelectedCells(0).RowIndex).Cells("DGV_Lista_INW_Firma").Value.ToString.Trim
                    Form_Lista_INW._Inw_ID = _Lista_Inw_ID
                    If Form_Lista_INW.ShowDialog(Me) = DialogResult.OK Then Odswiez_DGV_Lista_INW()

                Case 1  'LISTA INWENTARYZACJI EDYCJA


                Case 2  'Kolektory

                    Form_Kolektory._czy_Nowy_Kolektor = False
                    If Form_Kolektory.ShowDialog(Me) = DialogResult.OK Then Odswiez_DGV_Kolektory(Me)

                Case 3  'Strefy

                    Form_Strefy._czy_Nowa_Strefa = False
                    If Form_Strefy.ShowDialog(Me) = DialogResult.OK Then Odswiez_DGV_Strefy(Me)

                Case 4  'Osoby

                    Form_Osoby._czy_Nowa_Osoba = False
                    If Form_Osoby.ShowDialog(Me) = DialogResult.OK Then Odswiez_DGV_Osoby(Me)

                Case 5  'Master

                    Form_Master._czy_Nowy_Master = False
                    If Form_Master.ShowDialog(Me) = DialogResult.OK Then Odswiez_DGV_Master(Me)

                Case 6  'Wynikowy

                    Form_INWE._czy_Nowa_Pozycja = False
                    If Form_INWE.ShowDialog(Me) = DialogResult.OK Then Odswiez_DGV_Inwent(Me)

                Case 7  'Raporty


                Case 8  'Instrukcje

                Case 9  'Kontrolny

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Nothing can be removed while the current inventory is archived. Each tab's rows are flagged
    ''' with _Archiwalny = 1 instead of being deleted.
    ''' </summary>
    Private Sub Button_Usun_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Usun.Click

        If Not _Lista_Inw_Archiwalny Then

            Select Case TabControl1.SelectedIndex

                Case 0  'LISTA INWENTARYZACJI
                    ' The five child tables are archived by inventory code before the inventory
                    ' row itself, which is matched by INW_ID and also gets the status 'Usunięta'.
                    Tabela_WykonajPolecenie("Update INWe set INWe_Archiwalny =1  WHERE INWe_INW_Kod = " & _Lista_Inw_KOD, False)
                    Tabela_WykonajPolecenie("Update INWk set INWk_Archiwalny =1  WHERE INWk_INW_Kod = " & _Lista_Inw_KOD, False)
                    Tabela_WykonajPolecenie("Update INWm set INWm_Archiwalny =1  WHERE INWm_INW_Kod = " & _Lista_Inw_KOD, False)
                    Tabela_WykonajPolecenie("Update INWo set INWo_Archiwalny =1  WHERE INWo_INW_Kod = " & _Lista_Inw_KOD, False)
                    Tabela_WykonajPolecenie("Update INWs set INWs_Archiwalny =1  WHERE INWs_INW_Kod = " & _Lista_Inw_KOD, False)
                    Tabela_WykonajPolecenie("Update INW set INW_Archiwalny =1, INW_STATUS='Usunięta'  WHERE INW_ID = " & _Lista_Inw_ID, False)
                    Odswiez_DGV_Lista_INW()

                Case 1  'LISTA INWENTARYZACJI EDYCJA


                Case 2  'Kolektory

                    Tabela_WykonajPolecenie("Update INWK set INWK_Archiwalny =1  WHERE INWK_ID = " & _Lista_Kolektorow_ID, False)
                    Odswiez_DGV_Kolektory(Me)

                Case 3  'Strefy

                    Tabela_WykonajPolecenie("Update INWS set INWS_Archiwalny =1  WHERE INWS_ID = " & _Lista_Stref_ID, False)
                    Odswiez_DGV_Strefy(Me)

                Case 4  'Osoby

                    Tabela_WykonajPolecenie("Update INWO set INWO_Archiwalny =1  WHERE INWO_ID = " & _Lista_Osob_ID, False)
                    Odswiez_DGV_Osoby(Me)

                Case 5  'Master

                    If Not _Lista_Inw_Archiwalny Then
                        ' Master rows can be archived only while the inventory status is exactly
                        ' "Nowa (nie rozpoczęta)". With any other status, the click does nothing.
                        If _Lista_Inw_Status = "Nowa (nie rozpoczęta)" Then
                            Tabela_WykonajPolecenie("Update INWM set INWM_Archiwalny =1  WHERE INWM_ID = " & _Lista_Master_ID, False)
                            Odswiez_DGV_Master(Me)
                        End If

                    End If

                Case 6  'Wynikowy

                    Tabela_WykonajPolecenie("Update INWE set INWE_Archiwalny =1  WHERE INWE_ID = " & _Lista_InwE_ID, False)
                    Odswiez_DGV_Inwent(Me)

                Case 7  'Raporty


                Case 8  'Instrukcje

                    ' On this tab the backup file is deleted from disk. Its path is the backup
                    ' folder from the registry plus the name in the first selected row of
                    ' DGV_Kopia, so this needs at least one selected row there.
                    System.IO.File.Delete(JK_LastChar(Rejestr_Odczytaj("Ścieżka do folderu kopii zapasowych").ToString.Trim, "\") & DGV_Kopia.SelectedRows(0).Cells("DGV_Kopia_Nazwa").Value)
                    Odswiez_ListeKopii(Me)

                Case 9  'Kontrolny

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Several pages share this handler. Last_Page makes the setup run once per change of tab
    ''' index, and a repeated Enter on the same tab is ignored.
    ''' </summary>
    Private Sub TabPage_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles TabPage7.Enter, TabPage1.Enter, TabPage4.Enter, TabPage6.Enter, TabPage2.Enter, TabPage3.Enter, TabPage5.Enter, TabPage8.Enter, TabPage9.Enter, TabPage10.Enter

        If Last_Page <> TabControl1.SelectedIndex Then

            Last_Page = TabControl1.SelectedIndex

            Application.DoEvents()

            ' Every action button is disabled here. Of these, only Button_Dodaj is enabled again
            ' below, on tab 0.
            Button_Dodaj.Enabled = False
            Button_Edytuj.Enabled = False
            Button_Usun.Enabled = False
            Button_Usun_Opcje.Enabled = False
            Button_Import.Enabled = False
            Button_Eksport.Enabled = False
            Button_Kopiuj.Enabled = False
            CheckBox_Archiwalne.Enabled = True


            ' Tabs other than 0 and 8 need a selected inventory; without one, the control switches
            ' to TabPage7. While that switch runs, _czy_PageEnter_powrot is True, which stops case
            ' 0 below from reloading the list during the nested Enter.
            If TabControl1.SelectedIndex <> 0 And TabControl1.SelectedIndex <> 8 And DGV_Lista_INW.SelectedCells.Count = 0 Then
                _czy_PageEnter_powrot = True
                TabControl1.SelectedTab = TabControl1.TabPages("TabPage7")
                _czy_PageEnter_powrot = False
                Exit Sub
            End If

            ' This flag is True only between here and the end of the handler, while the checkbox
            ' and grids are being set up. The early Exit Sub above returns before it is set.
            _czy_PageEnter = True

            ' A tab's Tag may hold an array whose first element is that tab's saved
            ' archive-checkbox state. Any other Tag leaves the box unchecked.
            If IsArray(TabControl1.TabPages(TabControl1.SelectedIndex).Tag) Then

                CheckBox_Archiwalne.Checked = TabControl1.TabPages(TabControl1.SelectedIndex).Tag(0)

            Else
                CheckBox_Archiwalne.Checked = False
            End If

            Select Case TabControl1.SelectedIndex

                Case 0  ' Lista inwentaryzacji

                    Button_Dodaj.Enabled = True

                    If Not _czy_PageEnter_powrot Then Odswiez_DGV_Lista_INW()

                    Button_checkall.Enabled = False
                    Button_uncheckall.Enabled = False

                Case 1  ' Lista inwentaryzacji EDYCJA


                    Zakładka_Ogolne(Me)

                    Button_checkall.Enabled = False
                    Button_uncheckall.Enabled = False

                Case 2  ' Kolektory

                    Button_checkall.Enabled = False
                    Button_uncheckall.Enabled = False

                Case 3  ' Strefy

                    Button_checkall.Enabled = True
                    Button_uncheckall.Enabled = True

                Case 4  ' Osoby

                    Button_checkall.Enabled = False
                    Button_uncheckall.Enabled = False

                Case 5  ' Master

                    Button_checkall.Enabled = True
                    Button_uncheckall.Enabled = True

                Case 6  ' Wynikowy importowany

                    Button_checkall.Enabled = True
                    Button_uncheckall.Enabled = True

                Case 7  ' Raporty

                    TSL_Status.Text = ""

                    Button_checkall.Enabled = False
                    Button_uncheckall.Enabled = False

                    Wybor_Raportow(Me)

                Case 8  ' Instrukcje

                    ' The stored date of the last backup is shown when that registry entry exists,
                    ' and a fixed message is shown otherwise.
                    If Rejestr_Czy_jest("Data ostatniej kopii") Then
                        Label_DataKopii.Text = Rejestr_Odczytaj("Data ostatniej kopii")
                    Else
                        Label_DataKopii.Text = "Brak informacji o kopii"
                    End If

                    Button_checkall.Enabled = False
                    Button_uncheckall.Enabled = False

                    Odswiez_ListeKopii(Me)

                Case 9  ' Raport Kontrolny

                    ' Entering the control-report tab resyncs the selection of DGV_Kontrolny with
                    ' _Lista_Kontrolny_ID.
                    DGV_SelectionChanged(Me, DGV_Kontrolny, _Lista_Kontrolny_ID)
                    Button_checkall.Enabled = False
                    Button_uncheckall.Enabled = False

            End Select

            _czy_PageEnter = False

        End If

    End Sub

End Class
