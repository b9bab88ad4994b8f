' Handlers on the main form that archive, delete or bulk-check rows in the grids of the selected
' inventory, pass cell edits of three grids to shared library routines, and print reports limited
' to the current inventory code. Each data-changing handler first tests _Lista_Inw_Archiwalny and
' does nothing when the selected inventory is archived. The tab shown in TabControl1 picks which
' grid and table a menu item or button works on, and tabs with an empty case branch do nothing.
' After each write, the matching Odswiez_ routine reloads its grid from the database. The print
' handlers give Drukuj_Raport a report file, a record selection formula built from _Lista_Inw_KOD
' and, for some reports, a list of name/value parameter arrays.
Imports JK_Biblioteka_3_5

Imports JK_Biblioteka_3_5.module_jk_progres
Imports JK_Biblioteka_3_5.Module_JK_Tabele
Imports JK_Biblioteka_3_5.Form_Komunikat_Module
Imports JK_Biblioteka_3_5.Module_Form_Drukuj
Imports System.Data.SqlClient
Imports System.IO.Directory
Imports System.IO.Path
Imports System
Imports System.Collections


Partial Public Class Form1


#Region "DGV_Master"

    ''' <summary>
    ''' Archives the checked rows of the grid on the active tab by setting the table's Archiwalny
    ''' flag to 1 for each row's ID. Only tabs 3, 5 and 6 have code. Each checked row sends its own
    ''' UPDATE, so five checked rows mean five commands and then one grid reload.
    ''' </summary>
    Private Sub TSMI_UsunOpcjeZaznaczone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_UsunOpcjeZaznaczone.Click
        If _Lista_Inw_Archiwalny = True Then
            Exit Sub
        End If
        Select Case TabControl1.SelectedIndex
            Case 0 ' DGV_Inw
            Case 1 ' DGV_Inwp
            Case 2 ' DGV_Inwka
            Case 3 ' DGV_Lista_Stref
                For Each _wiersz As DataGridViewRow In DGV_Lista_Stref.Rows
                    If _wiersz.Cells("DGV_Lista_Stref_Check").Value = True Then
                        Tabela_WykonajPolecenie("Update INWS set INWS_Archiwalny =1  WHERE INWS_ID = " & _wiersz.Cells("DGV_Lista_Stref_ID").Value)
                    End If
                Next
                ' The grid is reloaded once, after the loop has finished, rather than after each
                ' row's update.
                Odswiez_DGV_Strefy(Me)

            Case 4 ' DGV_Inwo
            Case 5 ' DGV_Master
                ' Master rows can be archived only while the inventory status equals exactly "Nowa
                ' (nie rozpoczęta)". With any other status, the checked master rows stay unchanged
                ' and the grid is not reloaded.
                If _Lista_Inw_Status = "Nowa (nie rozpoczęta)" Then
                    For Each _wiersz As DataGridViewRow In DGV_Master.Rows
                        If _wiersz.Cells("DGV_Master_Check").Value = True Then
                            Tabela_WykonajPolecenie("Update INWM set INWM_Archiwalny =1  WHERE INWM_ID = " & _wiersz.Cells("DGV_Master_ID").Value)
                        End If
                    Next
                    Odswiez_DGV_Master(Me)
                End If

            Case 6 ' DGV_Inwent
                For Each _wiersz As DataGridViewRow In DGV_Inwent.Rows
                    If _wiersz.Cells("DGV_Inwent_Check").Value = True Then
                        Tabela_WykonajPolecenie("Update INWE set INWE_Archiwalny =1  WHERE INWE_ID = " & _wiersz.Cells("DGV_Inwent_ID").Value)
                    End If
                Next
                Odswiez_DGV_Inwent(Me)

            Case 7 ' DGV_Obrobka
            Case 8 ' DGV_Kontrolny
            Case 9 ' DGV_Sprawdz_EAN
        End Select

    End Sub

    ''' <summary>
    ''' Ticks the check column of every row in the active tab's grid. It changes grid cells only.
    ''' The database changes later, when TSMI_UsunOpcjeZaznaczone_Click archives the ticked rows.
    ''' </summary>
    Private Sub Button_checkall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_checkall.Click
        If _Lista_Inw_Archiwalny = True Then
            Exit Sub
        End If
        ' The progress window is shown before the loop, and the DoEvents call lets it paint before
        ' the first row is changed.
        JK_Progres_Pokaz_Center_Form(Me, _status)
        Application.DoEvents()
        Select Case TabControl1.SelectedIndex
            Case 0 ' DGV_Inw
            Case 1 ' DGV_Inwp
            Case 2 ' DGV_Inwka
            Case 3 ' DGV_Lista_Stref
                For Each _wiersz As DataGridViewRow In DGV_Lista_Stref.Rows
                    _wiersz.Cells("DGV_Lista_Stref_Check").Value = True
                    ' DoEvents on each row keeps the progress window and the form repainting
                    ' during long grids. It also lets other queued UI events run in the middle of
                    ' the loop.
                    Application.DoEvents()
                Next
            Case 4 ' DGV_Inwo
            Case 5 ' DGV_Master
                For Each _wiersz As DataGridViewRow In DGV_Master.Rows
                    _wiersz.Cells("DGV_Master_Check").Value = True
                    Application.DoEvents()
                Next
            Case 6 ' DGV_Inwent
                For Each _wiersz As DataGridViewRow In DGV_Inwent.Rows
                    _wiersz.Cells("DGV_Inwent_Check").Value = True
                    Application.DoEvents()
                Next
            Case 7 ' DGV_Obrobka
            Case 8 ' DGV_Kontrolny
            Case 9 ' DGV_Sprawdz_EAN
        End Select
        JK_Progres_Ukryj(_status)
    End Sub
    ''' <summary>
    ''' Mirror of Button_checkall_Click. It clears the same check columns on tabs 3, 5 and 6 and
    ''' shows and hides the progress window the same way.
    ''' </summary>
    Private Sub Button_uncheckall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_uncheckall.Click
        If _Lista_Inw_Archiwalny = True Then
            Exit Sub
        End If
        JK_Progres_Pokaz_Center_Form(Me, _status)
        Application.DoEvents()
        Select Case TabControl1.SelectedIndex
            Case 0 ' DGV_Inw
            Case 1 ' DGV_Inwp
            Case 2 ' DGV_Inwka
            Case 3
                For Each _wiersz As DataGridViewRow In DGV_Lista_Stref.Rows
                    _wiersz.Cells("DGV_Lista_Stref_Check").Value = False
                    Application.DoEvents()
                Next
            Case 4 ' DGV_Inwo
            Case 5
                For Each _wiersz As DataGridViewRow In DGV_Master.Rows
                    _wiersz.Cells("DGV_Master_Check").Value = False
                    Application.DoEvents()
                Next
            Case 6
                For Each _wiersz As DataGridViewRow In DGV_Inwent.Rows
                    _wiersz.Cells("DGV_Inwent_Check").Value = False
                    Application.DoEvents()
                Next
            Case 7 ' DGV_Obrobka
            Case 8 ' DGV_Kontrolny
            Case 9 ' DGV_Sprawdz_EAN
        End Select
        JK_Progres_Ukryj(_status)
    End Sub
    ''' <summary>
    ''' Deletes records permanently. On tab 0 it removes the whole selected inventory together with
    ''' its related rows. On the other handled tabs it removes the single record whose ID the form
    ''' keeps for the current row of that grid.
    ''' </summary>
    Private Sub TSMI_UsunOpcjeCalkowicie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_UsunOpcjeCalkowicie.Click
        If _Lista_Inw_Archiwalny = True Then
            Exit Sub
        End If
        Select Case TabControl1.SelectedIndex
            Case 0 'DGV_Inw
                ' Rows of the five related tables are deleted by inventory code before the INW row
                ' itself, so no related rows remain for an inventory code that no longer exists.
                Tabela_WykonajPolecenie("delete from  INWe  WHERE INWe_INW_Kod = " & _Lista_Inw_KOD)
                Tabela_WykonajPolecenie("delete from  INWk  WHERE INWk_INW_Kod = " & _Lista_Inw_KOD)
                Tabela_WykonajPolecenie("delete from  INWm  WHERE INWm_INW_Kod = " & _Lista_Inw_KOD)
                Tabela_WykonajPolecenie("delete from  INWo  WHERE INWo_INW_Kod = " & _Lista_Inw_KOD)
                Tabela_WykonajPolecenie("delete from  INWs  WHERE INWs_INW_Kod = " & _Lista_Inw_KOD)

                ' The parent row is found by _Lista_Inw_ID while the related rows were found by
                ' _Lista_Inw_KOD, so both fields must describe the same selected inventory.
                Tabela_WykonajPolecenie("delete from INW WHERE INW_ID = " & _Lista_Inw_ID)
                Odswiez_DGV_Lista_INW()
            Case 1 ' DGV_Inwp
            Case 2 ' DGV_Inwka
                Tabela_WykonajPolecenie("delete from INWK WHERE INWK_ID = " & _Lista_Kolektorow_ID)
                Odswiez_DGV_Kolektory(Me)
            Case 3 ' DGV_Lista_Stref
                Tabela_WykonajPolecenie("delete from INWS WHERE INWS_ID = " & _Lista_Stref_ID)
                Odswiez_DGV_Strefy(Me)
            Case 4 ' DGV_Inwo
                Tabela_WykonajPolecenie("delete from INWO WHERE INWO_ID = " & _Lista_Osob_ID)
                Odswiez_DGV_Osoby(Me)
            Case 5 ' DGV_Master
                If _Lista_Inw_Archiwalny = False Then
                    ' Same status rule as the archive handler: a master row can be deleted only
                    ' from an inventory that has not been started yet.
                    If _Lista_Inw_Status = "Nowa (nie rozpoczęta)" Then
                        Tabela_WykonajPolecenie("delete from INWM WHERE INWM_ID = " & _Lista_Master_ID)
                        Odswiez_DGV_Master(Me)
                    End If
                End If
            Case 6 ' DGV_Inwent
                Tabela_WykonajPolecenie("delete from INWE WHERE INWE_ID = " & _Lista_InwE_ID)
                Odswiez_DGV_Inwent(Me)
            Case 7 ' DGV_Obrobka
            Case 8 ' DGV_Kontrolny
            Case 9 ' DGV_Sprawdz_EAN
        End Select
    End Sub

#End Region 'DGV_Master


    ''' <summary>
    ''' While _load is True, changes made to the checkbox during form loading do not start a reload.
    ''' </summary>
    Private Sub CheckBox_TOP100_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_TOP100.CheckedChanged
        If _load = True Then
            Exit Sub
        End If
        ' The checkbox is repainted first, so its new state shows while the reload started by the
        ' refresh button runs.
        CheckBox_TOP100.Refresh()
        Button_Odswiez.PerformClick()
    End Sub

    ''' <summary>
    ''' The edit events of DGV_Master, DGV_Inwent and DGV_Kontrolny all pass straight to the shared
    ''' JK_ library routines. End-edit and value-changed also pass the grid, so each grid needs
    ''' these three handlers.
    ''' </summary>
    Private Sub DGV_Master_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Master.CellEndEdit
        JK_CellEndEdit(Me, DGV_Master, sender, e)
    End Sub

    Private Sub DGV_Master_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Master.CellValueChanged
        JK_CellValueChanged(Me, DGV_Master, sender, e)
    End Sub

    ''' <summary>
    ''' Begin-edit passes only the form, sender and event arguments, without naming the grid.
    ''' </summary>
    Private Sub DGV_Master_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGV_Master.CellBeginEdit
        JK_CellBeginEdit(Me, sender, e)
    End Sub

#Region "DGV_Inwent"

    Private Sub DGV_Inwent_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Inwent.CellEndEdit
        JK_CellEndEdit(Me, DGV_Inwent, sender, e)
    End Sub

    Private Sub DGV_Inwent_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Inwent.CellValueChanged
        JK_CellValueChanged(Me, DGV_Inwent, sender, e)
    End Sub

    Private Sub DGV_Inwent_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGV_Inwent.CellBeginEdit
        JK_CellBeginEdit(Me, sender, e)
    End Sub

#End Region 'DGV_Inwent

#Region "DGV_Kontrolny"

    Private Sub DGV_Kontrolny_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Kontrolny.CellEndEdit
        JK_CellEndEdit(Me, DGV_Kontrolny, sender, e)
    End Sub

    Private Sub DGV_Kontrolny_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Kontrolny.CellValueChanged
        JK_CellValueChanged(Me, DGV_Kontrolny, sender, e)
    End Sub

    Private Sub DGV_Kontrolny_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGV_Kontrolny.CellBeginEdit
        JK_CellBeginEdit(Me, sender, e)
    End Sub

    ''' <summary>
    ''' The selection formula keeps only non-archived INW and INWE rows of the current inventory.
    ''' totext on both sides compares the codes as text, so an inventory code of 15 becomes
    ''' totext({INW.INW_Kod})=totext(15).
    ''' </summary>
    Private Sub Button_Drukuj_Raport2_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Drukuj_Raport2_2.Click
        'Raport2_2.rpt
        Drukuj_Raport("Raport2_2.rpt", "{INW.INW_Archiwalny}=False and {INWE.INWE_Archiwalny}=false and totext({INW.INW_Kod})=totext(" & _Lista_Inw_KOD & ") and totext({INWE.INWE_INW_Kod})=totext(" & _Lista_Inw_KOD & ")")
    End Sub

    ''' <summary>
    ''' This handler is attached to two buttons, and both print the same report file with the same
    ''' filter.
    ''' </summary>
    Private Sub Button_Drukuj_Raport_CALVIRIX_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Drukuj_Raport_CALVIRIX_3.Click, Button_Drukuj_Raport_LPP_3.Click
        Drukuj_Raport("Raport_CALVIRIX_3.rpt", "{INW.INW_Archiwalny}=False and {INWE.INWE_Archiwalny}=false and totext({INW.INW_Kod})=totext(" & _Lista_Inw_KOD & ") and totext({INWE.INWE_INW_Kod})=totext(" & _Lista_Inw_KOD & ")")

    End Sub

    ''' <summary>
    ''' As with the handler above, two buttons share this handler and print the same report with the
    ''' same filter.
    ''' </summary>
    Private Sub Button_Drukuj_Raport_CALVIRIX_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Drukuj_Raport_CALVIRIX_2.Click, Button_Drukuj_Raport_LPP_2.Click
        Drukuj_Raport("Raport_CALVIRIX_2.rpt", "{INW.INW_Archiwalny}=False and {INWE.INWE_Archiwalny}=false and totext({INW.INW_Kod})=totext(" & _Lista_Inw_KOD & ") and totext({INWE.INWE_INW_Kod})=totext(" & _Lista_Inw_KOD & ")")

    End Sub

    ''' <summary>
    ''' Each report parameter is a three-element string array made of a name, a value and a third
    ''' element left as Nothing, added to an ArrayList. JK_Tytul carries the title text for the
    ''' report.
    ''' </summary>
    Private Sub Button_Drukuj_Raport2_1Kz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Drukuj_Raport2_1Kz.Click
        Dim _tabela_parametry As New ArrayList
        Dim _tabela_parametr As String()

        _tabela_parametr = New String() {"JK_Tytul", "Kontrola stref - zgodne (tylko KB)", Nothing}
        _tabela_parametry.Add(_tabela_parametr)
        Drukuj_Raport("Raport2_1Kz.rpt", "{INW.INW_Archiwalny}=False and {INWE.INWE_Archiwalny}=false and totext({INW.INW_Kod})=totext(" & _Lista_Inw_KOD & ") and totext({INWE.INWE_INW_Kod})=totext(" & _Lista_Inw_KOD & ")", _tabela_parametry)
    End Sub

    Private Sub Button_Drukuj_Raport2_1Kn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Drukuj_Raport2_1Kn.Click
        Dim _tabela_parametry As New ArrayList
        Dim _tabela_parametr As String()

        _tabela_parametr = New String() {"JK_Tytul", "Kontrola stref - NIE zgodne", Nothing}
        _tabela_parametry.Add(_tabela_parametr)

        ' Raport2_1Kn.rpt is also printed by Button_Drukuj_Raport2_1Kn2_Click with "KB". Only this
        ' value tells the two prints apart.
        _tabela_parametr = New String() {"Mój parametr", "KK", Nothing}
        _tabela_parametry.Add(_tabela_parametr)


        ' This filter tests only INW archiving and the INW code. It sets no condition on INWE
        ' rows, unlike the Kz and Kr prints.
        Drukuj_Raport("Raport2_1Kn.rpt", "{INW.INW_Archiwalny}=False and totext({INW.INW_Kod})=totext(" & _Lista_Inw_KOD & ") ", _tabela_parametry)

    End Sub

    Private Sub Button_Drukuj_Raport2_1Kr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Drukuj_Raport2_1Kr.Click
        Dim _tabela_parametry As New ArrayList
        Dim _tabela_parametr As String()

        _tabela_parametr = New String() {"JK_Tytul", "Kontrola stref - podsumowanie", Nothing}
        _tabela_parametry.Add(_tabela_parametr)
        Drukuj_Raport("Raport2_1Kr.rpt", "{INW.INW_Archiwalny}=False and {INWE.INWE_Archiwalny}=False and totext({INW.INW_Kod})=totext(" & _Lista_Inw_KOD & ") and totext({INWE.INWE_INW_Kod})=totext(" & _Lista_Inw_KOD & ")", _tabela_parametry)
    End Sub

    ''' <summary>
    ''' wynik_generowania_stref receives the current count of generated zones and returns the new
    ''' count. The new count is stored in _Liczba_wygenerowanych_stref and shown in Label20.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        _Liczba_wygenerowanych_stref = wynik_generowania_stref(_Liczba_wygenerowanych_stref)
        Label20.Text = _Liczba_wygenerowanych_stref
    End Sub

    ''' <summary>
    ''' Like the Kn print, this filter limits only INW rows and applies no INWE conditions.
    ''' </summary>
    Private Sub Button_Drukuj_Raport2_1Kw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Drukuj_Raport2_1Kw.Click
        Dim _tabela_parametry As New ArrayList
        Dim _tabela_parametr As String()

        _tabela_parametr = New String() {"JK_Tytul", "Kontrola stref - wygenerowane do kontroli", Nothing}
        _tabela_parametry.Add(_tabela_parametr)

        Drukuj_Raport("Raport2_1Kw.rpt", "{INW.INW_Archiwalny}=False and totext({INW.INW_Kod})=totext(" & _Lista_Inw_KOD & ") ", _tabela_parametry)
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' A dialog result of OK ends the handler without any change. Any other result goes on to
        ' the deletion.
        If Komunikat("Czerwone", "ICO_Pytanie", "Uwaga", "|Czy skasować poprzednie strefy?!", "Anuluj", "", "Skasuj", "", True) = Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        ' Both tables are emptied completely, without a WHERE clause, so generated zones of every
        ' inventory are removed. The counter and label are then reset to 0.
        Tabela_WykonajPolecenie("delete from inwgs")
        Tabela_WykonajPolecenie("delete from inwgs1")
        _Liczba_wygenerowanych_stref = 0
        Label20.Text = _Liczba_wygenerowanych_stref
    End Sub

    Private Sub Button_Drukuj_Raport6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Drukuj_Raport6.Click
        Dim _tabela_parametry As New ArrayList
        ' Same parameter format as the other prints, with the array created inline.
        _tabela_parametry.Add(New String() {"JK_Tytul", "Raport kategorii", Nothing})
        Drukuj_Raport("Raport6.rpt", "{INW.INW_Archiwalny}=False and {INWE.INWE_Archiwalny}=false and totext({INW.INW_Kod})=totext(" & _Lista_Inw_KOD & ") and totext({INWE.INWE_INW_Kod})=totext(" & _Lista_Inw_KOD & ")", _tabela_parametry)
    End Sub

    Private Sub Button_Drukuj_Raport2_1Kn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Drukuj_Raport2_1Kn2.Click
        Dim _tabela_parametry As New ArrayList
        Dim _tabela_parametr As String()

        _tabela_parametr = New String() {"JK_Tytul", "Kontrola stref - NIE zgodne", Nothing}
        _tabela_parametry.Add(_tabela_parametr)

        _tabela_parametr = New String() {"Mój parametr", "KB", Nothing}
        _tabela_parametry.Add(_tabela_parametr)

        Drukuj_Raport("Raport2_1Kn.rpt", "{INW.INW_Archiwalny}=False and totext({INW.INW_Kod})=totext(" & _Lista_Inw_KOD & ") ", _tabela_parametry)

    End Sub

    Private Sub Button_Drukuj_Raport21_1k_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Drukuj_Raport21_1k.Click
        Dim _tabela_parametry As New ArrayList
        Dim _tabela_parametr As String()

        _tabela_parametr = New String() {"JK_Tytul", "Raport stref - Przekroczone ilości na kategorii", Nothing}
        _tabela_parametry.Add(_tabela_parametr)
        ' The filter keeps INWE rows whose Skan_Po, upper-cased, is KOD1 or KOD2 and is neither KK
        ' nor KB. The linked INWM_P1 must be one of the four listed values, Strefa2 must be
        ' "0000", and the name must differ from the missing-EAN text. Chr(34) puts double quotes
        ' around formula string literals. The name literal uses single quotes, which the formula
        ' language also accepts as string delimiters.
        Drukuj_Raport("Raport21_1k.rpt", "((UpperCase ({INWE.INWE_Skan_Po}) = " & Chr(34) & "KOD1" & Chr(34) & " or UpperCase ({INWE.INWE_Skan_Po}) = " & Chr(34) & "KOD2" & Chr(34) & ") and " & _
            " {INW.INW_Archiwalny}=False and {INWE.INWE_Archiwalny}=false  and totext({INW.INW_Kod})=totext(" & _Lista_Inw_KOD & ") and {INWE.INWE_Nazwa} <> '" & _
            "Brak EAN na liście master!' and totext({INWE.INWE_INW_Kod})=totext(" & _Lista_Inw_KOD & ")) and ({INWE.INWE_Skan_Po}<>" & Chr(34) & "KK" & Chr(34) & " and {INWE.INWE_Skan_Po}<>" & Chr(34) & "KB" & Chr(34) & " and ({INWM.INWM_P1} = " & Chr(34) & "51" & Chr(34) & " or {INWM.INWM_P1} = " & Chr(34) & "52" & Chr(34) & " or {INWM.INWM_P1} = " & Chr(34) & "54" & Chr(34) & " or {INWM.INWM_P1} = " & Chr(34) & "55" & Chr(34) & ") and " & _
            " {INWE.INWE_Strefa2} = " & Chr(34) & "0000" & Chr(34) & ") ", _tabela_parametry)

    End Sub

    Private Sub Button_Drukuj51_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Drukuj51_3.Click

        'Raport różnic inwentaryzacji - sumy wg nazwy (bez EAN)
        'Raport51_3
        Dim _tabela_parametry As New ArrayList
        Dim _tabela_parametr() As String

        _tabela_parametr = New String() {"JK_Tytul", "Raport różnic inwentaryzacji - sumy wg nazwy", Nothing}
        _tabela_parametry.Add(_tabela_parametr)

        ' Besides appearing in the formula, the inventory code is also passed to the report as the
        ' kod_inw parameter.
        _tabela_parametr = New String() {"kod_inw", _Lista_Inw_KOD, Nothing}
        _tabela_parametry.Add(_tabela_parametr)

        ' Selects rows where the scanned quantity differs from the master quantity for
        ' non-archived master rows of the current inventory. Here the code is compared without
        ' totext, so for code 15 the end of the formula reads {INWM.INWM_INW_Kod}=15.
        Drukuj_Raport("Raport51_3.rpt", " {INWW2.INWW2_Il_Skan} <> {INWW2.INWW2_Il_Master} and  {INWM.INWM_Archiwalny}=False and {INWM.INWM_INW_Kod}=" & _Lista_Inw_KOD, _tabela_parametry)

    End Sub
#End Region 'DGV_Kontrolny 

End Class
