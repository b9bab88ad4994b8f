' Wires the shared toolbar, the tab pages' DataGridViews and one timer on Form1. The toolbar
' handlers branch on TabControl1.SelectedIndex and call that tab's Odswiez_* reload routine, so
' one set of buttons serves every tab. RowPrePaint handlers restyle rows from a status cell, and
' SelectionChanged handlers record the selected row's ID and enable or disable the edit buttons.
' The inventory list's selection fills _Lista_Inw_ID, _Lista_Inw_Status and _Lista_Inw_Archiwalny,
' which the master grid's selection handler later reads to gate its buttons. Scroll handlers store
' the scrolled grid in _pom_dgv and start Timer1, whose tick autosizes that grid.
Imports JK_Biblioteka_3_5
Imports JK_Biblioteka_3_5.Module_JK_Tabele

Partial Public Class Form1

    ''' <summary>
    ''' Only tabs 2, 3, 4 and 6 copy anything; the other indices fall through empty cases.
    ''' ShowDialog is modal, so each tab's grid is reloaded only after Form_Kopiuj closes, and the
    ''' label text tells the dialog what it is copying.
    ''' </summary>
    Private Sub Button_Kopiuj_Click(sender As Object, e As EventArgs) Handles Button_Kopiuj.Click
        Select Case TabControl1.SelectedIndex
            Case 0
            Case 1
            Case 2
                Form_Kopiuj.Label_Co_kopiowac.Text = "listę kolektorów"
                Form_Kopiuj.ShowDialog(Me)
                Odswiez_DGV_Kolektory(Me)
            Case 3
                Form_Kopiuj.Label_Co_kopiowac.Text = "listę stref"
                Form_Kopiuj.ShowDialog(Me)
                Odswiez_DGV_Strefy(Me)
            Case 4
                Form_Kopiuj.Label_Co_kopiowac.Text = "listę osób"
                Form_Kopiuj.ShowDialog(Me)
                Odswiez_DGV_Osoby(Me)
            Case 5
            Case 6
                Form_Kopiuj.Label_Co_kopiowac.Text = "listę skanów"
                Form_Kopiuj.ShowDialog(Me)
                Odswiez_DGV_Inwent(Me)
                ' After the copy, each scan row is matched against the data loaded in the master
                ' tab's grid. If that grid has no DataTable bound, DT_Master is Nothing, the loop
                ' still walks the rows and updates the status text, and no names are written.
                Dim DT_Master As DataTable = DirectCast(DGV_Master.DataSource, DataTable)
                For Each row As DataGridViewRow In DGV_Inwent.Rows
                    TSL_Status.Text = "Porównuję z listą master - " & row.Cells("DGV_Inwent_KOD1").Value
                    If Not IsNothing(DT_Master) Then
                        ' A scan matches a master row when its KOD1 equals INWM_KOD1 exactly, or
                        ' appears anywhere inside INWM_KOD2 through the % wildcards. Single quotes
                        ' are doubled to fit the filter's string literal, so a code of A'1 becomes
                        ' 'A''1'.
                        Dim datarows() As DataRow = DT_Master.Select("INWM_KOD1 = '" & Convert.ToString(row.Cells("DGV_Inwent_KOD1").Value).Replace("'", "''") & "' or INWM_KOD2 like '%" & Convert.ToString(row.Cells("DGV_Inwent_KOD1").Value).Replace("'", "''") & "%'")
                        If datarows.Length > 0 Then
                            ' When several master rows match, only the first row Select returns
                            ' supplies the name. Quotes in the name are doubled again, this time
                            ' for the SQL literal.
                            Tabela_WykonajPolecenie("UPDATE INWE set INWE_Nazwa = '" & Convert.ToString(datarows(0)("INWM_Nazwa")).Replace("'", "''") & "' where INWE_ID = " & row.Cells("DGV_Inwent_ID").Value, False)
                        Else
                            ' A scan with no master match gets this fixed text as its name, so it
                            ' stands out in the reloaded grid.
                            Tabela_WykonajPolecenie("UPDATE INWE set INWE_Nazwa = 'Brak EAN na liście master!' where INWE_ID = " & row.Cells("DGV_Inwent_ID").Value, False)
                        End If
                    End If
                Next
                TSL_Status.Text = ""
                ' The first reload supplied the freshly copied rows to iterate over; this second
                ' one shows the names the UPDATEs just wrote.
                Odswiez_DGV_Inwent(Me)
            Case 7
            Case 8
            Case 9
        End Select
    End Sub

    ''' <summary>
    ''' An archival row is drawn gray, in italic and struck out, with a new font built from the
    ''' grid's default font. The style is set on the row itself, so it stays until the row is
    ''' rebuilt.
    ''' </summary>
    Private Sub DGV_Lista_INW_RowPrePaint(sender As Object, e As DataGridViewRowPrePaintEventArgs) Handles DGV_Lista_INW.RowPrePaint
        If DGV_Lista_INW.Rows(e.RowIndex).Cells("DGV_Lista_INW_Archiwalny").Value = True Then
            Dim fontOld As Font = DGV_Lista_INW.DefaultCellStyle.Font
            DGV_Lista_INW.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Gray
            DGV_Lista_INW.Rows(e.RowIndex).DefaultCellStyle.Font = New Font(fontOld, FontStyle.Italic Or FontStyle.Strikeout)
        End If
    End Sub

    ''' <summary>
    ''' Button_Dodaj is enabled on every selection change, even while a refresh is running.
    ''' </summary>
    Private Sub DGV_Lista_INW_SelectionChanged(sender As Object, e As EventArgs) Handles DGV_Lista_INW.SelectionChanged
        Button_Dodaj.Enabled = True
        ' _czy_Odswiez_DGV_Lista_INW being set freezes the stored selection, the label and the
        ' buttons, so row changes during a reload leave them alone. Otherwise the first selected
        ' cell's row supplies the ID, code, archival flag and status that the other tabs rely on.
        If Not _czy_Odswiez_DGV_Lista_INW And DGV_Lista_INW.SelectedCells.Count > 0 Then
            _Lista_Inw_ID = CInt(DGV_Lista_INW.Rows(DGV_Lista_INW.SelectedCells(0).RowIndex).Cells("DGV_Lista_INW_ID").Value)
            _Lista_Inw_KOD = CInt(DGV_Lista_INW.Rows(DGV_Lista_INW.SelectedCells(0).RowIndex).Cells("DGV_Lista_INW_Kod").Value)
            ' For example, ID 12, firm X, status Otwarta and archival True give "[12] X
            ' (Otwarta/Archiwalna)".
            Label_Wybrana_Inw.Text = "[" & CStr(_Lista_Inw_ID) & "] " & DGV_Lista_INW.Rows(DGV_Lista_INW.SelectedCells(0).RowIndex).Cells("DGV_Lista_INW_Firma").Value & " (" & DGV_Lista_INW.Rows(DGV_Lista_INW.SelectedCells(0).RowIndex).Cells("DGV_Lista_INW_Status").Value & IIf(CBool(DGV_Lista_INW.Rows(DGV_Lista_INW.SelectedCells(0).RowIndex).Cells("DGV_Lista_INW_Archiwalny").Value), "/Archiwalna", "") & ")"
            _Lista_Inw_Archiwalny = CBool(DGV_Lista_INW.Rows(DGV_Lista_INW.SelectedCells(0).RowIndex).Cells("DGV_Lista_INW_Archiwalny").Value)
            _Lista_Inw_Status = CStr(DGV_Lista_INW.Rows(DGV_Lista_INW.SelectedCells(0).RowIndex).Cells("DGV_Lista_INW_Status").Value)
            ' Edit and both delete controls stay enabled only for a non-archival inventory whose
            ' status is neither Zamknięta nor Anulowana. Every other combination disables all
            ' three.
            If Not _Lista_Inw_Archiwalny Then
                If _Lista_Inw_Status <> "Zamknięta" And _Lista_Inw_Status <> "Anulowana" Then
                    Button_Edytuj.Enabled = True
                    Button_Usun.Enabled = True
                    Button_Usun_Opcje.Enabled = True
                Else
                    Button_Edytuj.Enabled = False
                    Button_Usun.Enabled = False
                    Button_Usun_Opcje.Enabled = False
                End If
            Else
                Button_Edytuj.Enabled = False
                Button_Usun.Enabled = False
                Button_Usun_Opcje.Enabled = False
            End If
        ElseIf Not _czy_Odswiez_DGV_Lista_INW Then
            Button_Edytuj.Enabled = False
            Button_Usun.Enabled = False
            Button_Usun_Opcje.Enabled = False
            Label_Wybrana_Inw.Text = "Nie wybrano inwentaryzacji"
        End If
    End Sub

    ''' <summary>
    ''' The status label is set before the reload starts. On tab 0, _Lista_Inw_ID is reset to -1
    ''' first, so the old selection does not outlive the reload. Tab 1 goes back to page 0 and
    ''' re-runs TabPage_Enter with the button as sender, and tab 7 does nothing.
    ''' </summary>
    Private Sub Button_Odswiez_Click(sender As Object, e As EventArgs) Handles Button_Odswiez.Click
        _status.Label.Text = "Wczytywanie danych ..."
        Select Case TabControl1.SelectedIndex
            Case 0
                _Lista_Inw_ID = -1
                Odswiez_DGV_Lista_INW()
            Case 1
                Last_Page = 0
                TabPage_Enter(sender, e)
            Case 2
                Odswiez_DGV_Kolektory(Me)
            Case 3
                Odswiez_DGV_Strefy(Me)
            Case 4
                Odswiez_DGV_Osoby(Me)
            Case 5
                Odswiez_DGV_Master(Me)
            Case 6
                Odswiez_DGV_Inwent(Me)
            Case 7
            Case 8
                Odswiez_ListeKopii(Me)
            Case 9
                Odswiez_DGV_Kontrolny(Me)
        End Select
    End Sub

    ''' <summary>
    ''' _czy_PageEnter suppresses this handler while a page is being entered, so setting the
    ''' checkbox during page entry neither reloads the grid nor writes its state back.
    ''' </summary>
    Private Sub CheckBox_Archiwalne_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Archiwalne.CheckedChanged
        If Not _czy_PageEnter Then
            Select Case TabControl1.SelectedIndex
                Case 0
                    _Lista_Inw_ID = -1
                    Odswiez_DGV_Lista_INW()
                Case 1
                Case 2
                    Odswiez_DGV_Kolektory(Me)
                Case 3
                    Odswiez_DGV_Strefy(Me)
                Case 4
                    Odswiez_DGV_Osoby(Me)
                Case 5
                    Odswiez_DGV_Master(Me)
                Case 6
                    Odswiez_DGV_Inwent(Me)
                Case 7
                Case 8
                Case 9
                    Odswiez_DGV_Kontrolny(Me)
            End Select
            ' The Tag array keeps per-tab settings, with slot 0 holding the archival checkbox. An
            ' existing array is reused so its other slots survive. Otherwise a new 7-element array
            ' (indices 0 to 6) is created.
            Dim ob As Object() = New Object(6) {}
            If IsArray(TabControl1.TabPages(TabControl1.SelectedIndex).Tag) Then
                ob = DirectCast(TabControl1.TabPages(TabControl1.SelectedIndex).Tag, Object())
            End If
            ob(0) = CheckBox_Archiwalne.Checked
            TabControl1.TabPages(TabControl1.SelectedIndex).Tag = ob
        End If
    End Sub

    ''' <summary>
    ''' The filter button is enabled only for non-blank text, so "   " counts as empty. Typing never
    ''' enables the clear button; only Button_Filtruj's click does.
    ''' </summary>
    Private Sub TextBox_Filtruj_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Filtruj.TextChanged
        If TextBox_Filtruj.Text.Trim <> "" Then
            Button_Filtruj.Enabled = True
        Else
            Button_Filtruj.Enabled = False
            Button_FiltrujKsuj.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Applying a filter swaps which button is enabled and then reloads the current tab. Tabs 1 and
    ''' 7 have nothing to reload.
    ''' </summary>
    Private Sub Button_Filtruj_Click(sender As Object, e As EventArgs) Handles Button_Filtruj.Click
        Button_Filtruj.Enabled = False
        Button_FiltrujKsuj.Enabled = True
        Select Case TabControl1.SelectedIndex
            Case 0
                _Lista_Inw_ID = -1
                Odswiez_DGV_Lista_INW()
            Case 1
            Case 2
                Odswiez_DGV_Kolektory(Me)
            Case 3
                Odswiez_DGV_Strefy(Me)
            Case 4
                Odswiez_DGV_Osoby(Me)
            Case 5
                Odswiez_DGV_Master(Me)
            Case 6
                Odswiez_DGV_Inwent(Me)
            Case 7
            Case 8
                Odswiez_ListeKopii(Me)
            Case 9
                Odswiez_DGV_Kontrolny(Me)
        End Select
    End Sub

    ''' <summary>
    ''' Emptying the text also raises TextChanged, which disables both buttons. For tabs 3, 4, 5, 6
    ''' and 9 the header/footer of that grid is cleared before the reload.
    ''' </summary>
    Private Sub Button_FiltrujKsuj_Click(sender As Object, e As EventArgs) Handles Button_FiltrujKsuj.Click
        TextBox_Filtruj.Text = ""
        Button_Filtruj.Enabled = False
        Button_FiltrujKsuj.Enabled = False
        Select Case TabControl1.SelectedIndex
            Case 0
                _Lista_Inw_ID = -1
                Odswiez_DGV_Lista_INW()
            Case 1
            Case 2
                Odswiez_DGV_Kolektory(Me)
            Case 3
                footer_DGV_Lista_Stref.JK_DGV_Header_Footer_Wyczysc()
                Odswiez_DGV_Strefy(Me)
            Case 4
                footer_DGV_Lista_Osob.JK_DGV_Header_Footer_Wyczysc()
                Odswiez_DGV_Osoby(Me)
            Case 5
                footer_DGV_Master.JK_DGV_Header_Footer_Wyczysc()
                Odswiez_DGV_Master(Me)
            Case 6
                footer_DGV_Inwent.JK_DGV_Header_Footer_Wyczysc()
                Odswiez_DGV_Inwent(Me)
            Case 7
            Case 8
                Odswiez_ListeKopii(Me)
            Case 9
                footer_DGV_Kontrolny.JK_DGV_Header_Footer_Wyczysc()
                Odswiez_DGV_Kontrolny(Me)
        End Select
    End Sub

#Region "Inwentaryzacja"
    ''' <summary>
    ''' RowIndex -1 is the header row, so header clicks are ignored. A click in the check column
    ''' flips the cell's value in place.
    ''' </summary>
    Private Sub DGV_Inwent_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV_Inwent.CellClick
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = DGV_Inwent.Columns("DGV_Inwent_Check").Index Then
            DGV_Inwent.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Not DGV_Inwent.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
        End If
    End Sub

    ''' <summary>
    ''' Same archival styling as the inventory list, driven by this grid's own Archiwalny cell.
    ''' </summary>
    Private Sub DGV_Inwent_RowPrePaint(sender As Object, e As DataGridViewRowPrePaintEventArgs) Handles DGV_Inwent.RowPrePaint
        If DGV_Inwent.Rows(e.RowIndex).Cells("DGV_Inwent_Archiwalny").Value = True Then
            Dim fontOld As Font = DGV_Inwent.DefaultCellStyle.Font
            DGV_Inwent.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Gray
            DGV_Inwent.Rows(e.RowIndex).DefaultCellStyle.Font = New Font(fontOld, FontStyle.Italic Or FontStyle.Strikeout)
        End If
    End Sub

    ''' <summary>
    ''' Hands this grid and the field for its selected scan ID to the shared DGV_SelectionChanged
    ''' helper.
    ''' </summary>
    Private Sub DGV_Inwent_SelectionChanged(sender As Object, e As EventArgs) Handles DGV_Inwent.SelectionChanged
        DGV_SelectionChanged(Me, DGV_Inwent, _Lista_InwE_ID)
    End Sub
#End Region

#Region "Raporty"
    ''' <summary>
    ''' Rows are colored by the trimmed Zgodnosc text, so "niezgodne " still matches. Four of the
    ''' states change the text color; only "zgodne KK i KB" changes the background. Any other value
    ''' keeps the grid's default style.
    ''' </summary>
    Private Sub DGV_Kontrolny_RowPrePaint(sender As Object, e As DataGridViewRowPrePaintEventArgs) Handles DGV_Kontrolny.RowPrePaint
        If DGV_Kontrolny.Rows(e.RowIndex).Cells("DGV_Kontrolny_Zgodnosc").Value.ToString.Trim = "niezgodne" Then
            DGV_Kontrolny.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.OrangeRed
        ElseIf DGV_Kontrolny.Rows(e.RowIndex).Cells("DGV_Kontrolny_Zgodnosc").Value.ToString.Trim = "zgodne KK" Then
            DGV_Kontrolny.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.BlueViolet
        ElseIf DGV_Kontrolny.Rows(e.RowIndex).Cells("DGV_Kontrolny_Zgodnosc").Value.ToString.Trim = "zgodne KB" Then
            DGV_Kontrolny.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.SteelBlue
        ElseIf DGV_Kontrolny.Rows(e.RowIndex).Cells("DGV_Kontrolny_Zgodnosc").Value.ToString.Trim = "brak zwykłego skanu" Then
            DGV_Kontrolny.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.DarkRed
        ElseIf DGV_Kontrolny.Rows(e.RowIndex).Cells("DGV_Kontrolny_Zgodnosc").Value.ToString.Trim = "zgodne KK i KB" Then
            DGV_Kontrolny.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.GreenYellow
        End If
    End Sub

    ''' <summary>
    ''' Hands the control grid and its selected-ID field to the shared selection helper.
    ''' </summary>
    Private Sub DGV_Kontrolny_SelectionChanged(sender As Object, e As EventArgs) Handles DGV_Kontrolny.SelectionChanged
        DGV_SelectionChanged(Me, DGV_Kontrolny, _Lista_Kontrolny_ID)
    End Sub
#End Region

#Region "Osoby"
    ''' <summary>
    ''' Archival people are shown gray, italic and struck out.
    ''' </summary>
    Private Sub DGV_Lista_Osob_RowPrePaint(sender As Object, e As DataGridViewRowPrePaintEventArgs) Handles DGV_Lista_Osob.RowPrePaint
        If DGV_Lista_Osob.Rows(e.RowIndex).Cells("DGV_Lista_Osob_Archiwalny").Value = True Then
            Dim fontOld As Font = DGV_Lista_Osob.DefaultCellStyle.Font
            DGV_Lista_Osob.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Gray
            DGV_Lista_Osob.Rows(e.RowIndex).DefaultCellStyle.Font = New Font(fontOld, FontStyle.Italic Or FontStyle.Strikeout)
        End If
    End Sub

    ''' <summary>
    ''' Same shared selection helper, with the field for the selected person.
    ''' </summary>
    Private Sub DGV_Lista_Osob_SelectionChanged(sender As Object, e As EventArgs) Handles DGV_Lista_Osob.SelectionChanged
        DGV_SelectionChanged(Me, DGV_Lista_Osob, _Lista_Osob_ID)
    End Sub
#End Region

#Region "Kolektory"

    ''' <summary>
    ''' Archival collectors are shown gray, italic and struck out.
    ''' </summary>
    Private Sub DGV_Kolektory_RowPrePaint(sender As Object, e As DataGridViewRowPrePaintEventArgs) Handles DGV_Kolektory.RowPrePaint
        If DGV_Kolektory.Rows(e.RowIndex).Cells("DGV_Kolektory_Archiwalny").Value = True Then
            Dim fontOld As Font = DGV_Kolektory.DefaultCellStyle.Font
            DGV_Kolektory.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Gray
            DGV_Kolektory.Rows(e.RowIndex).DefaultCellStyle.Font = New Font(fontOld, FontStyle.Italic Or FontStyle.Strikeout)
        End If
    End Sub

    ''' <summary>
    ''' Same shared selection helper, with the field for the selected collector.
    ''' </summary>
    Private Sub DGV_Kolektory_SelectionChanged(sender As Object, e As EventArgs) Handles DGV_Kolektory.SelectionChanged
        DGV_SelectionChanged(Me, DGV_Kolektory, _Lista_Kolektorow_ID)
    End Sub
#End Region

#Region "Strefy"
    ''' <summary>
    ''' Header clicks are skipped; a click in the zone's check column toggles that cell.
    ''' </summary>
    Private Sub DGV_Lista_Stref_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV_Lista_Stref.CellClick
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = DGV_Lista_Stref.Columns("DGV_Lista_Stref_Check").Index Then
            DGV_Lista_Stref.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Not DGV_Lista_Stref.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
        End If
    End Sub

    ''' <summary>
    ''' Archival zones are shown gray, italic and struck out.
    ''' </summary>
    Private Sub DGV_Lista_Stref_RowPrePaint(sender As Object, e As DataGridViewRowPrePaintEventArgs) Handles DGV_Lista_Stref.RowPrePaint
        If DGV_Lista_Stref.Rows(e.RowIndex).Cells("DGV_Lista_Stref_Archiwalny").Value = True Then
            Dim fontOld As Font = DGV_Lista_Stref.DefaultCellStyle.Font
            DGV_Lista_Stref.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Gray
            DGV_Lista_Stref.Rows(e.RowIndex).DefaultCellStyle.Font = New Font(fontOld, FontStyle.Italic Or FontStyle.Strikeout)
        End If
    End Sub

    ''' <summary>
    ''' Same shared selection helper, with the field for the selected zone.
    ''' </summary>
    Private Sub DGV_Lista_Stref_SelectionChanged(sender As Object, e As EventArgs) Handles DGV_Lista_Stref.SelectionChanged
        DGV_SelectionChanged(Me, DGV_Lista_Stref, _Lista_Stref_ID)
    End Sub
#End Region

#Region "Master"
    ''' <summary>
    ''' Header clicks are skipped; a click in the master check column toggles that cell.
    ''' </summary>
    Private Sub DGV_Master_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV_Master.CellClick
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = DGV_Master.Columns("DGV_Master_Check").Index Then
            DGV_Master.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Not DGV_Master.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
        End If
    End Sub

    ''' <summary>
    ''' Archival master rows are shown gray, italic and struck out.
    ''' </summary>
    Private Sub DGV_Master_RowPrePaint(sender As Object, e As DataGridViewRowPrePaintEventArgs) Handles DGV_Master.RowPrePaint
        If DGV_Master.Rows(e.RowIndex).Cells("DGV_Master_Archiwalny").Value = True Then
            Dim fontOld As Font = DGV_Master.DefaultCellStyle.Font
            DGV_Master.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Gray
            DGV_Master.Rows(e.RowIndex).DefaultCellStyle.Font = New Font(fontOld, FontStyle.Italic Or FontStyle.Strikeout)
        End If
    End Sub

    ''' <summary>
    ''' _pom_dgv is set before Timer1 is enabled, so the tick resizes the grid that scrolled last.
    ''' The field is then set to -1, which matches no ScrollEventType value (those run 0 to 8), so
    ''' every later scroll also enables the timer.
    ''' </summary>
    Private Sub DGV_Master_Scroll(sender As Object, e As ScrollEventArgs) Handles DGV_Master.Scroll
        _pom_dgv = DGV_Master
        If e.Type <> pom_DGV_Master_Scroll Then
            pom_DGV_Master_Scroll = -1
            Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The master ID comes from the first selected cell's row. The buttons depend on the inventory
    ''' chosen on tab 0, not on the master row. Adding needs status "Nowa (nie rozpoczęta)"; edit
    ''' and delete need any status other than Zamknięta or Anulowana; an archival inventory or an
    ''' empty selection disables all four.
    ''' </summary>
    Private Sub DGV_Master_SelectionChanged(sender As Object, e As EventArgs) Handles DGV_Master.SelectionChanged
        If DGV_Master.SelectedCells.Count > 0 Then
            _Lista_Master_ID = CInt(DGV_Master.Rows(DGV_Master.SelectedCells(0).RowIndex).Cells("DGV_Master_ID").Value)

            If Not _Lista_Inw_Archiwalny Then
                If _Lista_Inw_Status <> "Zamknięta" And _Lista_Inw_Status <> "Anulowana" Then
                    If _Lista_Inw_Status = "Nowa (nie rozpoczęta)" Then
                        Button_Dodaj.Enabled = True
                    Else
                        Button_Dodaj.Enabled = False
                    End If
                    Button_Edytuj.Enabled = True
                    Button_Usun.Enabled = True
                    Button_Usun_Opcje.Enabled = True
                Else
                    Button_Dodaj.Enabled = False
                    Button_Edytuj.Enabled = False
                    Button_Usun.Enabled = False
                    Button_Usun_Opcje.Enabled = False
                End If
            Else
                Button_Dodaj.Enabled = False
                Button_Edytuj.Enabled = False
                Button_Usun.Enabled = False
                Button_Usun_Opcje.Enabled = False
            End If
        Else
            Button_Dodaj.Enabled = False
            Button_Edytuj.Enabled = False
            Button_Usun.Enabled = False
            Button_Usun_Opcje.Enabled = False
        End If
    End Sub
#End Region

#Region "Lista Inwentaryzacji"
    ''' <summary>
    ''' Same deferred-autosize pattern as the master grid, with the inventory list's own pom field.
    ''' </summary>
    Private Sub DGV_Lista_INW_Scroll(sender As Object, e As ScrollEventArgs) Handles DGV_Lista_INW.Scroll
        _pom_dgv = DGV_Lista_INW
        If e.Type <> pom_DGV_Lista_INW_Scroll Then
            pom_DGV_Lista_INW_Scroll = -1
            Timer1.Enabled = True
        End If
    End Sub
#End Region

#Region "Pom scroll"
    ''' <summary>
    ''' Collectors grid uses the same deferred-autosize pattern with its own pom field.
    ''' </summary>
    Private Sub DGV_Kolektory_Scroll(sender As Object, e As ScrollEventArgs) Handles DGV_Kolektory.Scroll
        _pom_dgv = DGV_Kolektory
        If e.Type <> pom_DGV_Kolektory_Scroll Then
            pom_DGV_Kolektory_Scroll = -1
            Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Zones grid uses the same deferred-autosize pattern with its own pom field.
    ''' </summary>
    Private Sub DGV_Lista_Stref_Scroll(sender As Object, e As ScrollEventArgs) Handles DGV_Lista_Stref.Scroll
        _pom_dgv = DGV_Lista_Stref
        If e.Type <> pom_DGV_Lista_Stref_Scroll Then
            pom_DGV_Lista_Stref_Scroll = -1
            Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' People grid uses the same deferred-autosize pattern with its own pom field.
    ''' </summary>
    Private Sub DGV_Lista_Osob_Scroll(sender As Object, e As ScrollEventArgs) Handles DGV_Lista_Osob.Scroll
        _pom_dgv = DGV_Lista_Osob
        If e.Type <> pom_DGV_Lista_Osob_Scroll Then
            pom_DGV_Lista_Osob_Scroll = -1
            Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Scans grid uses the same deferred-autosize pattern with its own pom field.
    ''' </summary>
    Private Sub DGV_Inwent_Scroll(sender As Object, e As ScrollEventArgs) Handles DGV_Inwent.Scroll
        _pom_dgv = DGV_Inwent
        If e.Type <> pom_DGV_Inwent_Scroll Then
            pom_DGV_Inwent_Scroll = -1
            Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Control grid uses the same deferred-autosize pattern with its own pom field.
    ''' </summary>
    Private Sub DGV_Kontrolny_Scroll(sender As Object, e As ScrollEventArgs) Handles DGV_Kontrolny.Scroll
        _pom_dgv = DGV_Kontrolny
        If e.Type <> pom_DGV_Kontrolny_Scroll Then
            pom_DGV_Kontrolny_Scroll = -1
            Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The timer is disabled first, so each enable gives a single tick. Only displayed cells are
    ''' measured, which keeps resizing cheap on long grids and explains why it reruns after
    ''' scrolling. Suspend/ResumeLayout(True) groups the column and row resizes into one layout
    ''' pass.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        _pom_dgv.SuspendLayout()
        _pom_dgv.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
        _pom_dgv.AutoResizeRows(DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders)
        _pom_dgv.ResumeLayout(True)
    End Sub
#End Region

    ''' <summary>
    ''' Routes the menu item through Button_Usun's Click handler, so both paths run the same delete
    ''' logic. PerformClick does nothing while the button cannot be selected, so disabling
    ''' Button_Usun also blocks this path.
    ''' </summary>
    Private Sub TSMI_UsunOpcjePozycja_Click(sender As Object, e As EventArgs) Handles TSMI_UsunOpcjePozycja.Click
        Button_Usun.PerformClick()
    End Sub
End Class
