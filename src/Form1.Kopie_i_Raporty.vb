' Handles the form's backup, restore, bulk-archive and report-printing buttons. Backups and
' restores are T-SQL batches sent through Tabela_WykonajPolecenie, with folder and database names
' taken from JK_Rejestry settings. After each batch, Odswiez_ListeKopii reloads DGV_Kopia, and a
' selection in that grid is what enables restoring. Each print handler builds an ArrayList of
' three-element {name, value, Nothing} arrays and a selection formula, mostly filtered by
' _Lista_Inw_KOD, and passes both to Drukuj_Raport with a report file name. Shared form state such
' as _Lista_Inw_KOD, _Lista_Inw_Status and _status must already be set elsewhere in the class.
Imports JK_Biblioteka_3_5.Module_JK_Funkcje, System.Data.SqlClient
Imports JK_Biblioteka_3_5
Imports JK_Biblioteka_3_5.JK_Rejestry
Imports JK_Biblioteka_3_5.Module_JK_Tabele
Imports JK_Biblioteka_3_5.Module_Form_Drukuj

Partial Public Class Form1

    ''' <summary>
    ''' Archives every row shown in the current tab's grid, one UPDATE per row keyed by its ID cell,
    ''' then reloads that grid. Only tabs 3, 5 and 6 do anything; every other index falls through
    ''' empty. An empty grid sends no UPDATE but is still reloaded.
    ''' </summary>
    Private Sub TSMI_UsunOpcjeWszystkie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_UsunOpcjeWszystkie.Click

        ' The action runs only while the status text equals this exact value and the list is not
        ' archived; any other status silently does nothing.
        If _Lista_Inw_Status = "Nowa (nie rozpoczęta)" Then
            If Not _Lista_Inw_Archiwalny Then
                Select Case TabControl1.SelectedIndex
                    Case 0
                    Case 1
                    Case 2
                    Case 3
                        For Each Row As DataGridViewRow In DGV_Lista_Stref.Rows
                            Tabela_WykonajPolecenie("Update INWS set INWS_Archiwalny =1 " & _
                                                    " WHERE INWS_ID = " & Row.Cells("DGV_Lista_Stref_ID").Value, False)
                        Next
                        Odswiez_DGV_Strefy(Me)
                    Case 4
                    Case 5
                        For Each Row As DataGridViewRow In DGV_Master.Rows
                            Tabela_WykonajPolecenie("Update INWM set INWM_Archiwalny =1 " & _
                                                    " WHERE INWM_ID = " & Row.Cells("DGV_Master_ID").Value, False)
                        Next
                        Odswiez_DGV_Master(Me)
                    Case 6
                        For Each Row As DataGridViewRow In DGV_Inwent.Rows
                            Tabela_WykonajPolecenie("Update INWE set INWE_Archiwalny =1 " & _
                                                    " WHERE INWE_ID = " & Row.Cells("DGV_Inwent_ID").Value, False)
                        Next
                        Odswiez_DGV_Inwent(Me)
                    Case 7
                    Case 8
                    Case 9
                End Select
            End If
        End If

    End Sub

#Region "Kopie zapasowe"
    ''' <summary>
    ''' Opens the button's attached context menu 5,5 pixels from the button's top-left corner, so a
    ''' plain click acts like a drop-down.
    ''' </summary>
    Private Sub Button_Usun_Opcje_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Usun_Opcje.Click
        Button_Usun_Opcje.ContextMenuStrip.Show(Button_Usun_Opcje, 5, 5)
    End Sub

    Private Sub Button_SQL_BackUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_SQL_BackUp.Click
        JK_Progres_Pokaz_Center_Form(Me, _status)
        ' The time is captured once so the file name, the stored setting and the label all show
        ' the same instant, even if the backup runs long.
        Dim Data_Kopii As Date = Now
        ' The path is the backup-folder setting passed through JK_LastChar with a backslash, then
        ' the database name, an underscore, the yyyyMMdd_HHmmss stamp and .bac. Single quotes are
        ' doubled so the T-SQL literal stays closed, e.g. a folder ab'c becomes ab''c. The name
        ' after BACKUP DATABASE is only trimmed.
        Tabela_WykonajPolecenie("BACKUP DATABASE " & __OPT_Baza.Trim & " TO DISK = '" & _
                                Replace(JK_LastChar(JK_Rejestry.Rejestr_Odczytaj("Ścieżka do folderu kopii zapasowych").ToString.Trim, "\"), "'", "''") & Replace(__OPT_Baza.Trim, "'", "''") & _
                                 "_" & Format(Data_Kopii, "yyyyMMdd_HHmmss") & ".bac'", False)
        ' Stored with a readable pattern different from the file-name stamp; the label gets the
        ' same text.
        JK_Rejestry.Rejestr_Zapisz("Data ostatniej kopii", Format(Data_Kopii, "yyyy-MM-dd HH:mm:ss"))
        Label_DataKopii.Text = Format(Data_Kopii, "yyyy-MM-dd HH:mm:ss")
        ' Reloads DGV_Kopia so the new file is listed before the progress indicator is hidden.
        Odswiez_ListeKopii(Me)
        JK_Progres_Ukryj(_status)
    End Sub

    ''' <summary>
    ''' Replaces the database with the backup file selected in DGV_Kopia. Fresh connections and
    ''' commands are set up first, other sessions on the database are killed inside the same batch
    ''' as the RESTORE, and then Ustal_Connection and the list refreshes run.
    ''' </summary>
    Private Sub Button_SQL_Restore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_SQL_Restore.Click

        ' Saved so the label can be put back after the temporary restore message.
        Dim status_tmp As String = _status.Label.Text
        _status.Label.Text = "Przywracanie bazy danych..."
        JK_Progres_Pokaz_Center_Form(Me, _status)

        ' Integrated Security=True selects Windows authentication; otherwise the stored user and
        ' password are appended. IIf returns Object, hence the ToString.
        Dim StringConnection_Baza As String = "Data Source=" & _Serwer & ";Initial Catalog=" & _Serwer_Baza & ";" & _
            IIf(_Serwer_Integrated_Security, "Integrated Security=True", "user id=" & _Serwer_User & ";password=" & _Serwer_Haslo).ToString
        ' The new connections replace the shared Connection_Baza and Connection_Konfiguracja
        ' fields that the commands below are bound to.
        Connection_Baza = New SqlConnection(StringConnection_Baza)
        Connection_Baza.Open()

        Dim StringConnection_Konfiguracja As String = "Data Source=" & _Serwer & ";Initial Catalog=" & _Serwer_Konfiguracja & ";" & _
           IIf(_Serwer_Integrated_Security, "Integrated Security=True", "user id=" & _Serwer_User & ";password=" & _Serwer_Haslo).ToString
        Connection_Konfiguracja = New SqlConnection(StringConnection_Konfiguracja)
        Connection_Konfiguracja.Open()


        Tabela_WykonajPolecenie_Baza_Command = New SqlCommand
        Tabela_WykonajPolecenie_Baza_Command.Connection = Connection_Baza
        ' CommandTimeout is in seconds, so 1500 allows each command 25 minutes.
        Tabela_WykonajPolecenie_Baza_Command.CommandTimeout = 1500
        Tabela_WykonajPolecenie_Baza_Command.CommandType = CommandType.Text

        Tabela_WykonajPolecenie_Konfiguracja_Command = New SqlCommand
        Tabela_WykonajPolecenie_Konfiguracja_Command.Connection = Connection_Konfiguracja
        Tabela_WykonajPolecenie_Konfiguracja_Command.CommandTimeout = 1500
        Tabela_WykonajPolecenie_Konfiguracja_Command.CommandType = CommandType.Text

        ' USE master moves the batch off the database being restored, since RESTORE cannot replace
        ' a database that the executing session is using.
        Dim komendaSQL As String = "USE master" & vbNewLine
        '-- przerywanie aktualnych połączeń z bazą
        komendaSQL = komendaSQL + "SET NOCOUNT ON " & vbNewLine
        komendaSQL = komendaSQL + "DECLARE @DBName varchar(50) " & vbNewLine
        komendaSQL = komendaSQL + "DECLARE @spidstr varchar(8000) " & vbNewLine
        komendaSQL = komendaSQL + "DECLARE @ConnKilled smallint " & vbNewLine
        komendaSQL = komendaSQL + "SET @ConnKilled=0 " & vbNewLine
        komendaSQL = komendaSQL + "SET @spidstr = '' " & vbNewLine
        komendaSQL = komendaSQL + "Set @DBName = '" & Replace(_Serwer_Baza, "'", "''") & "' " & vbNewLine
        ' Appends one kill statement per session attached to the database. @spidstr starts as an
        ' empty string, so coalesce never substitutes the comma; with sessions 53 and 57 the
        ' result is 'kill 53; kill 57; '.
        komendaSQL = komendaSQL + "SELECT @spidstr=coalesce(@spidstr,',' )+'kill '+convert(varchar, spid)+ '; ' FROM master..sysprocesses WHERE dbid=db_id(@DBName) " & vbNewLine
        ' An empty string means no session is attached and nothing is executed, leaving
        ' @ConnKilled at 0; otherwise it ends up holding the number of sessions still attached
        ' after the kills.
        komendaSQL = komendaSQL + "IF LEN(@spidstr) > 0 " & vbNewLine
        komendaSQL = komendaSQL + "     BEGIN" & vbNewLine
        komendaSQL = komendaSQL + "         EXEC (@spidstr)" & vbNewLine
        komendaSQL = komendaSQL + "         SELECT @ConnKilled = COUNT(1) FROM master..sysprocesses WHERE dbid=db_id(@DBName) " & vbNewLine
        komendaSQL = komendaSQL + "     End" & vbNewLine
        ' The target name comes from the Serwer_Baza setting with every CDN_ removed, not from
        ' _Serwer_Baza used above. The file is the backup folder plus the Nazwa cell of the row
        ' holding the first selected cell, so a selection must exist; SelectionChanged enables
        ' this button only when one does.
        komendaSQL = komendaSQL + "RESTORE DATABASE " + Replace(JK_Rejestry.Rejestr_Odczytaj("Serwer_Baza"), "CDN_", "") + " FROM DISK = '" + Replace(JK_LastChar(JK_Rejestry.Rejestr_Odczytaj("Ścieżka do folderu kopii zapasowych").ToString.Trim, "\"), "'", "''") + Replace(DGV_Kopia.Rows(DGV_Kopia.SelectedCells(0).RowIndex).Cells("DGV_Kopia_Nazwa").Value.ToString.Trim, "'", "''") + "' WITH FILE = 1" & vbNewLine
        ' DoEvents lets the form repaint between the long steps.
        My.Application.DoEvents()

        Tabela_WykonajPolecenie(komendaSQL, False)
        My.Application.DoEvents()

        ' Called after the restore and before the lists are reloaded.
        Ustal_Connection(Me)
        My.Application.DoEvents()


        Odswiez_ListeKopii(Me)

        Odswiez_DGV_Lista_INW()


        _status.Label.Text = status_tmp
        JK_Progres_Ukryj(_status)

        ' Button_Dodaj ends disabled, matching the state SelectionChanged sets.
        Button_Dodaj.Enabled = False
    End Sub


    ''' <summary>
    ''' Remembers DGV_Kopia in _pom_dgv. When the scroll type differs from the one held in
    ''' pom_DGV_Kopia_Scroll, it resets that marker to -1 and starts Timer1.
    ''' </summary>
    Private Sub DGV_Kopia_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DGV_Kopia.Scroll
        _pom_dgv = DGV_Kopia
        If e.Type <> pom_DGV_Kopia_Scroll Then
            pom_DGV_Kopia_Scroll = -1
            Timer1.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Only the restore and delete buttons follow the selection; Button_Usun_Opcje and Button_Dodaj
    ''' are disabled in both branches.
    ''' </summary>
    Private Sub DGV_Kopia_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV_Kopia.SelectionChanged
        If DGV_Kopia.SelectedCells.Count > 0 Then
            Button_SQL_Restore.Enabled = True
            Button_Usun.Enabled = True
            Button_Usun_Opcje.Enabled = False
            Button_Dodaj.Enabled = False

        Else
            Button_SQL_Restore.Enabled = False
            Button_Usun.Enabled = False
            Button_Usun_Opcje.Enabled = False
            Button_Dodaj.Enabled = False
        End If

    End Sub
#End Region

#Region "DRUKOWANIE"
    Private Sub Button_Drukuj_Raport1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Drukuj_Raport1.Click
        ' Prints over every non-archived list with no extra fields; an empty string is passed
        ' where the other handlers pass their ArrayList.
        Drukuj_Raport("Raport1.rpt", "{INW.INW_Archiwalny}=False", "", False)
    End Sub

    Private Sub Button_Drukuj_Raport2_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Drukuj_Raport2_1.Click
        ' Each report field is a {name, value, Nothing} array; JK_Tytul carries the title printed
        ' on the report.
        Dim p_J_tytul() As String = {"JK_Tytul", "Pozycje inwentaryzacji", Nothing}
        Dim p_J_pola As New ArrayList
        p_J_pola.Add(p_J_tytul)
        ' Keeps entries whose upper-cased INWE_Skan_Po is KOD1 or KOD2 and whose header and entry
        ' codes match the list. Both sides go through totext so the stored field and the inlined
        ' code compare as text; code 15 gives totext({INW.INW_Kod})=totext(15).
        Drukuj_Raport("Raport2_1.rpt", " (UpperCase ({INWE.INWE_Skan_Po}) = ""KOD1"" or UpperCase ({INWE.INWE_Skan_Po}) = ""KOD2"") and  {INW.INW_Archiwalny}=False and {INWE.INWE_Archiwalny}=false and totext({INW.INW_Kod})=totext(" & _Lista_Inw_KOD & ") and totext({INWE.INWE_INW_Kod})=totext(" & _Lista_Inw_KOD & ")", p_J_pola, False)
    End Sub


    Private Sub Button_Drukuj_Raport2_1_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Drukuj_Raport2_1_1.Click
        Dim p_J_tytul() As String = {"JK_Tytul", "Pozycje inwentaryzacji wg. stref klienta.", Nothing}
        Dim p_J_pola As New ArrayList
        p_J_pola.Add(p_J_tytul)
        ' Same filter as Raport2_1; only the layout and the title differ.
        Drukuj_Raport("Raport2_1_1.rpt", " (UpperCase ({INWE.INWE_Skan_Po}) = ""KOD1"" or UpperCase ({INWE.INWE_Skan_Po}) = ""KOD2"") and  {INW.INW_Archiwalny}=False and {INWE.INWE_Archiwalny}=false and totext({INW.INW_Kod})=totext(" & _Lista_Inw_KOD & ") and totext({INWE.INWE_INW_Kod})=totext(" & _Lista_Inw_KOD & ")", p_J_pola, False)
    End Sub

    Private Sub Button_Drukuj_Raport2_1_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Drukuj_Raport2_1_2.Click
        Dim p_J_tytul() As String = {"JK_Tytul", "Pozycje inwentaryzacji wg. kodu kr.", Nothing}
        Dim p_J_pola As New ArrayList
        p_J_pola.Add(p_J_tytul)
        ' No INWE_Skan_Po test here, so entries are included whatever that field holds.
        Drukuj_Raport("Raport2_1_2.rpt", "{INW.INW_Archiwalny}=False and {INWE.INWE_Archiwalny}=false and totext({INW.INW_Kod})=totext(" & _Lista_Inw_KOD & ") and totext({INWE.INWE_INW_Kod})=totext(" & _Lista_Inw_KOD & ")", p_J_pola, False)
    End Sub
    Private Sub Button_Drukuj_Raport2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Drukuj_Raport2.Click
        Dim p_J_tytul() As String = {"JK_Tytul", "Pozycje spoza listy master", Nothing}
        Dim p_J_pola As New ArrayList
        p_J_pola.Add(p_J_tytul)
        ' Keeps only entries whose INWE_Nazwa equals the fixed marker text. Button_Drukuj4 prints
        ' the same Raport2.rpt with the opposite test, so the two printouts split the list's
        ' entries between them.
        Drukuj_Raport("Raport2.rpt", "{INW.INW_Archiwalny}=False and {INWE.INWE_Archiwalny}=false " & _
                      " and totext({INW.INW_Kod})=totext(" & _Lista_Inw_KOD & ") and {INWE.INWE_Nazwa} = 'Brak EAN na liście master!'" & _
                      " and totext({INWE.INWE_INW_Kod})=totext(" & _Lista_Inw_KOD & ")", p_J_pola, False)
    End Sub
    Private Sub Button_Drukuj4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Drukuj4.Click
        Dim p_J_tytul() As String = {"JK_Tytul", "Pozycje zawarte w liście master", Nothing}
        Dim p_J_pola As New ArrayList
        p_J_pola.Add(p_J_tytul)
        Drukuj_Raport("Raport2.rpt", "{INW.INW_Archiwalny}=False and {INWE.INWE_Archiwalny}=false " & _
                      " and totext({INW.INW_Kod})=totext(" & _Lista_Inw_KOD & ")" & _
                      " and {INWE.INWE_Nazwa} <> 'Brak EAN na liście master!'" & _
                      " and totext({INWE.INWE_INW_Kod})=totext(" & _Lista_Inw_KOD & ")", p_J_pola, False)
    End Sub
    Private Sub Button_Drukuj_Raport31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Drukuj_Raport31.Click

        Dim p_J_pola As New ArrayList
        ' The list code goes both into the title and into kod_inw, and no selection formula is
        ' given, so filtering is left to the report and that field.
        Dim p_J_tytul() As String = {"JK_Tytul", "Raport różnic inwentaryzacji " & _Lista_Inw_KOD, Nothing}
        p_J_pola.Add(p_J_tytul)
        Dim p_J_kod() As String = {"kod_inw", _Lista_Inw_KOD, Nothing}
        p_J_pola.Add(p_J_kod)
        Drukuj_Raport("Raport31.rpt", "", p_J_pola, False)
    End Sub
    ''' <summary>
    ''' Re-runs TabPage_Enter on each tick only while CheckBox_Odswiezanie is checked; the timer
    ''' keeps ticking either way.
    ''' </summary>
    Private Sub Timer_Odswiez_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Odswiez.Tick
        If CheckBox_Odswiezanie.Checked Then
            TabPage_Enter(sender, e)
        End If
    End Sub

    Private Sub Button_Drukuj_Raport32_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Drukuj_Raport32_1.Click
        Dim p_J_pola As New ArrayList
        Dim p_J_tytul() As String = {"JK_Tytul", "Raport różnic inwentaryzacji " & _Lista_Inw_KOD, Nothing}
        p_J_pola.Add(p_J_tytul)
        Dim p_J_kod() As String = {"kod_inw", _Lista_Inw_KOD, Nothing}
        p_J_pola.Add(p_J_kod)

        ' The setting is trimmed and upper-cased, so " tak " also selects Raport32_2; any other
        ' value, including empty, prints Raport32_1.
        If JK_Rejestry.Rejestr_Odczytaj("Raport różnic bez rozbicia <Tak/Nie>").ToString.Trim.ToUpper = "TAK" Then
            ' Called only on this branch, before the report is printed.
            zapisz_wynikowy_wydruk()
            ' The if-then-else yields 1=0 for master rows with a null INWW_ILFAKT and an
            ' INWM_Ilosc of 0, dropping them; every other row yields 1=1 and is kept.
            Drukuj_Raport("Raport32_2.rpt", "{INWM.INWM_INW_Kod}=" & _Lista_Inw_KOD & " and {INWM.INWM_Archiwalny} <> true and if isnull({INWW.INWW_ILFAKT}) and {INWM.INWM_Ilosc}= 0 then 1=0 else 1=1", p_J_pola, False)
        Else
            Drukuj_Raport("Raport32_1.rpt", "{INWM.INWM_Archiwalny}=False and {INWM.INWM_INW_Kod}=" & _Lista_Inw_KOD, p_J_pola, False)
        End If
    End Sub
    Private Sub Button_Drukuj51_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Drukuj51_1.Click
        Dim p_J_pola As New ArrayList
        Dim p_J_tytul() As String = {"JK_Tytul", "Raport różnic inwentaryzacji " & _Lista_Inw_KOD, Nothing}
        p_J_pola.Add(p_J_tytul)
        Dim p_J_kod() As String = {"kod_inw", _Lista_Inw_KOD, Nothing}
        p_J_pola.Add(p_J_kod)
        ' Only rows whose scanned quantity differs from the master quantity are printed: 5 scanned
        ' against 5 is left out, while 4 against 5 is kept.
        Drukuj_Raport("Raport51_1.rpt", " {INWW2.INWW2_Il_Skan} <> {INWW2.INWW2_Il_Master} and  {INWM.INWM_Archiwalny}=False and {INWM.INWM_INW_Kod}=" & _Lista_Inw_KOD, p_J_pola, False)
    End Sub
    Private Sub Button_Drukuj_Raport21_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Drukuj_Raport21_1.Click
        Dim p_J_tytul() As String = {"JK_Tytul", "Raport wykorzystanych stref", Nothing}
        Dim p_J_pola As New ArrayList
        p_J_pola.Add(p_J_tytul)
        ' Combines the KOD1/KOD2 scan test with the not-equal INWE_Nazwa test used by
        ' Button_Drukuj4.
        Drukuj_Raport("Raport21_1.rpt", "(UpperCase ({INWE.INWE_Skan_Po}) = ""KOD1"" or UpperCase ({INWE.INWE_Skan_Po}) = ""KOD2"") and  {INW.INW_Archiwalny}=False and {INWE.INWE_Archiwalny}=false " & _
                      " and totext({INW.INW_Kod})=totext(" & _Lista_Inw_KOD & ") and {INWE.INWE_Nazwa} <> 'Brak EAN na liście master!'" & _
                      " and totext({INWE.INWE_INW_Kod})=totext(" & _Lista_Inw_KOD & ")", p_J_pola, False)

    End Sub
    Private Sub Button_Drukuj_Raport22_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Drukuj_Raport22_1.Click
        Dim p_J_tytul() As String = {"JK_Tytul", "Raport pominiętych stref", Nothing}
        Dim p_J_pola As New ArrayList
        p_J_pola.Add(p_J_tytul)
        ' Filters only the header; no INWE condition is applied.
        Drukuj_Raport("Raport22_1.rpt", "{INW.INW_Archiwalny}=False and totext({INW.INW_Kod})=totext(" & _Lista_Inw_KOD & ")", p_J_pola, False)

    End Sub
    Private Sub Button_Drukuj_Raport_Protokol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Drukuj_Raport_Protokol.Click

        Dim p_J_pola As New ArrayList

        Dim p_J_tytul() As String = {"JK_Tytul", "Protokół poinwentaryzacyjny dotyczący inwentaryzacji towarów firmy", Nothing}
        p_J_pola.Add(p_J_tytul)

        ' The date is sent as yyyy-MM-dd text from DateTimePicker1, and the notes as raw TextBox1
        ' text.
        Dim p_J_data() As String = {"data", Format(DateTimePicker1.Value, "yyyy-MM-dd"), Nothing}
        p_J_pola.Add(p_J_data)

        Dim p_J_uwagi() As String = {"uwagi", TextBox1.Text, Nothing}
        p_J_pola.Add(p_J_uwagi)

        ' Checkbox answers are passed as the text "1" or "0". The order is not sequential: w4
        ' comes from CheckBox6, w5 from CheckBox7, w6 from CheckBox4, w7 from CheckBox5 and w8 from
        ' CheckBox8.
        Dim p_J_w1() As String = {"w1", IIf(CheckBox1.Checked, 1, 0), Nothing}
        p_J_pola.Add(p_J_w1)

        Dim p_J_w2() As String = {"w2", IIf(CheckBox2.Checked, 1, 0), Nothing}
        p_J_pola.Add(p_J_w2)

        Dim p_J_w3() As String = {"w3", IIf(CheckBox3.Checked, 1, 0), Nothing}
        p_J_pola.Add(p_J_w3)

        Dim p_J_w4() As String = {"w4", IIf(CheckBox6.Checked, 1, 0), Nothing}
        p_J_pola.Add(p_J_w4)

        Dim p_J_w5() As String = {"w5", IIf(CheckBox7.Checked, 1, 0), Nothing}
        p_J_pola.Add(p_J_w5)

        Dim p_J_w6() As String = {"w6", IIf(CheckBox4.Checked, 1, 0), Nothing}
        p_J_pola.Add(p_J_w6)

        Dim p_J_w7() As String = {"w7", IIf(CheckBox5.Checked, 1, 0), Nothing}
        p_J_pola.Add(p_J_w7)

        Dim p_J_w8() As String = {"w8", IIf(CheckBox8.Checked, 1, 0), Nothing}
        p_J_pola.Add(p_J_w8)

        ' Unlike the list reports above, this filter tests only the header code, not INWE_INW_Kod.
        Drukuj_Raport("Raport4.rpt", "{INWE.INWE_Archiwalny} = False and {INW.INW_Archiwalny}=False and totext({INW.INW_Kod})=totext(" & _Lista_Inw_KOD & ") ", p_J_pola, False)

    End Sub
    Private Sub Button_Drukuj_Raport2x_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Drukuj_Raport2x.Click
        Dim p_J_tytul() As String = {"JK_Tytul", "Pozycje spoza listy master (v.2)", Nothing}
        Dim p_J_pola As New ArrayList
        p_J_pola.Add(p_J_tytul)
        ' Same list filters as Raport2, but without the INWE_Nazwa test, so entries with and
        ' without the marker text are both selected.
        Drukuj_Raport("Raport2x.rpt", "{INW.INW_Archiwalny}=False and {INWE.INWE_Archiwalny}=false " & _
                      " and totext({INW.INW_Kod})=totext(" & _Lista_Inw_KOD & ")" & _
                      " and totext({INWE.INWE_INW_Kod})=totext(" & _Lista_Inw_KOD & ")", p_J_pola, False)
    End Sub
#End Region

End Class
