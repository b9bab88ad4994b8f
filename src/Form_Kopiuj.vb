' Lets the user pick an inventory record (INW) from a grid and copy the non-archived rows of one
' child table into another inventory code. The grid is rebuilt by Odswiez_DGV_Lista_INW whenever
' the form loads, the filter is applied or cleared, or the archive checkbox changes. Selecting a
' row stores its INW_ID and enables the copy button. The copy handler looks up that record's
' INW_Kod and inserts rows into the table matching Form1's selected tab. Scrolling starts Timer1,
' which auto-sizes the displayed columns and rows once.
Imports JK_Biblioteka_3_5

Public Class Form_Kopiuj

    Public _load As Boolean = True
    Public _TAB As DataTable

    ''' <summary>
    ''' Loads the grid and then clears the selection, so no inventory is chosen until the user
    ''' clicks a row.
    ''' </summary>
    Private Sub Form_Kopiuj_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        _load = True
        Odswiez_DGV_Lista_INW()
        DGV_Lista_INW.ClearSelection()
        _load = False
    End Sub

    ''' <summary>
    ''' Shows the status bar with an empty status label and hides the author, web and mail items. It
    ''' also attaches DGV_Wlasny_Styl_Wierszy to run after every data binding of the grid.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        JK_Status_Bar.Visible = True
        TSB_Autor.Visible = False
        TSMI_WWW.Visible = False
        TSMI_Poczta.Visible = False
        TSL_Status.Visible = True
        TSL_Status.Text = ""
        AddHandler DGV_Lista_INW.DataBindingComplete, AddressOf DGV_Wlasny_Styl_Wierszy



    End Sub

    Private Sub Button_Zamknij_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Zamknij.Click
        Me.Close()
    End Sub

    'Odswiezenie DGV_Lista_INW
    Private Sub Odswiez_DGV_Lista_INW()

        ' Only the designer-defined grid columns are shown, so each queried field needs a matching
        ' column.
        DGV_Lista_INW.AutoGenerateColumns = False
        'INW_ID, INW_Kod, INW_Firma, INW_Adres, INW_DataRozp, INW_DataZak, INW_STATUS, INW_Archiwalny
        Dim _where As String = IIf(CheckBox_Archiwalne.Checked = False, " (NOT (INW_Archiwalny = 1)) ", "")
        'Jezeli jest podane cos do filtrowania
        If TextBox_Filtruj.Text.Trim <> "" Then

            ' " and " is added only when the archive condition already exists, so the text filter
            ' can also stand alone.
            If _where.Trim <> "" Then _where += " and "
            ' Single quotes are doubled for the SQL literal, e.g. O'Neil becomes INW_Firma like
            ' '%O''Neil%'.
            Dim _filtr As String = TextBox_Filtruj.Text.Trim.Replace("'", "''")
            _where += " ( INW_Firma like '%" & _filtr & "%' or INW_Adres like '%" & _filtr & "%' ) "
        End If
        ' Sorted by INW_ID descending, so the highest IDs appear first.
        DGV_Lista_INW.DataSource = Tabela_Select("INW_ID, INW_Kod, INW_Firma, INW_Adres, INW_DataRozp, INW_STATUS, INW_DataZak, INW_Archiwalny", _
                                                 "INW", _
                                                 _where, "INW_ID desc", False)
        DGV_Lista_INW.Refresh()
        DGV_Lista_INW.ClearSelection()
        ' The status shows how many rows the grid holds after binding.
        TSL_Status.Text = "Liczba zapisów: " & CStr(DGV_Lista_INW.RowCount)
    End Sub

    ''' <summary>
    ''' After filtering, the filter button is disabled and the clear button enabled until the text
    ''' changes again.
    ''' </summary>
    Private Sub Button_Filtruj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Filtruj.Click
        Button_Filtruj.Enabled() = False
        Button_FiltrujKsuj.Enabled() = True
        Odswiez_DGV_Lista_INW()
    End Sub

    Private Sub Button_FiltrujKsuj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_FiltrujKsuj.Click
        ' Emptying the text also fires TextChanged, which disables both buttons; the refresh then
        ' drops only the text condition.
        TextBox_Filtruj.Text = ""
        Button_Filtruj.Enabled() = False
        Button_FiltrujKsuj.Enabled() = False
        Odswiez_DGV_Lista_INW()

    End Sub

    ''' <summary>
    ''' The filter button is enabled only for non-blank text, and blank text also disables the clear
    ''' button.
    ''' </summary>
    Private Sub TextBox_Filtruj_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Filtruj.TextChanged
        If TextBox_Filtruj.Text.Trim <> "" Then
            Button_Filtruj.Enabled = True

        Else
            Button_Filtruj.Enabled = False
            Button_FiltrujKsuj.Enabled = False
        End If
    End Sub

    Private Sub CheckBox_Archiwalne_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_Archiwalne.CheckedChanged
        Odswiez_DGV_Lista_INW()
    End Sub

    Private Sub DGV_Lista_INW_RowPrePaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPrePaintEventArgs) Handles DGV_Lista_INW.RowPrePaint
        ' Archived rows are drawn gray in an italic, struck-through copy of the grid's default
        ' font.
        If DGV_Lista_INW.Rows(e.RowIndex).Cells("DGV_Lista_INW_Archiwalny").Value = True Then
            Dim linefont As Font = Me.DGV_Lista_INW.DefaultCellStyle.Font
            DGV_Lista_INW.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Gray
            DGV_Lista_INW.Rows(e.RowIndex).DefaultCellStyle.Font = New Font(linefont, FontStyle.Italic Or FontStyle.Strikeout)

        End If

    End Sub

    ''' <summary>
    ''' Starts at -1, which no ScrollEventType value equals.
    ''' </summary>
    Dim pom_DGV_Lista_INW_Scroll As Int32 = -1


    Dim _pom_dgv As DataGridView

    ''' <summary>
    ''' The field is reset to -1 on every scroll, so the comparison is always true and every scroll
    ''' event restarts Timer1.
    ''' </summary>
    Private Sub DGV_Lista_INW_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DGV_Lista_INW.Scroll

        ' The timer handler resizes _pom_dgv, so it is set before the timer is enabled.
        _pom_dgv = DGV_Lista_INW

        If e.Type <> pom_DGV_Lista_INW_Scroll Then

            pom_DGV_Lista_INW_Scroll = -1




            'autofit timer
            Timer1.Enabled = True

        End If


    End Sub
    ''' <summary>
    ''' ID of the inventory chosen as the copy source; it stays 0 until a row is selected.
    ''' </summary>
    Dim pom_Lista_Inw_ID As Int32 = 0

    Private Sub DGV_Lista_INW_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV_Lista_INW.SelectionChanged
        If DGV_Lista_INW.SelectedCells.Count > 0 Then
            ' The ID comes from the row of the first selected cell, so selecting any cell in a row
            ' picks that inventory.
            pom_Lista_Inw_ID = DGV_Lista_INW.Rows(DGV_Lista_INW.SelectedCells(0).RowIndex).Cells("DGV_Lista_INW_ID").Value
            Button_Kopiuj.Enabled = True
        Else
            Button_Kopiuj.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' The timer disables itself first, so a burst of scroll events leads to one resize once the
    ''' interval passes.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False

        'Suspend layout while resizing
        _pom_dgv.SuspendLayout()

        'Resize column width in the Data GridView.
        _pom_dgv.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
        ' Only displayed cells are measured, which keeps the resize cheap on large lists; row
        ' headers are ignored.
        _pom_dgv.AutoResizeRows(DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders)
        'Resume layout.
        _pom_dgv.ResumeLayout(True)


    End Sub

    ''' <summary>
    ''' A fresh lookup by the stored ID gets the source INW_Kod, which is then concatenated into the
    ''' INSERT…SELECT statements.
    ''' </summary>
    Private Sub Button_Kopiuj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Kopiuj.Click

        'Pobierz _Kod inwentaryzacji
        Dim _TAB As DataTable = Tabela_Select("INW_Kod", "INW", "INW_ID=" & pom_Lista_Inw_ID, "", False)
        ' If no record matches the ID, nothing is inserted, but the form still closes with OK.
        If _TAB.Rows.Count > 0 Then
            'Kopiuj 
            Select Case Form1.TabControl1.SelectedIndex


                ' Tabs 0, 1, 5 and 7 have no copy statement, so for them the button only closes
                ' the form.
                Case 0 'Operatorzy
                Case 1 'Stawki
                ' Copies barcode rows from the source code to _Lista_Inw_KOD and sets their
                ' archive flag to the literal 0.
                Case 2 'Kody kreskowe
                    'INWK_ID, INWK_INW_Kod, INWK_Numer, INWK_Opis
                    Call Tabela_WykonajPolecenie("INSERT INTO INWK " & _
                                                 "(INWK_INW_Kod, " & _
                                                 "INWK_Numer, " & _
                                                 "INWK_Opis, " & _
                                                 "INWK_Archiwalny) " & _
                                                   "SELECT " & _Lista_Inw_KOD & ", " & _
                                                 "INWK_Numer, " & _
                                                 "INWK_Opis," & "0 " & _
                                                 "FROM INWK AS INWK_1 WHERE (INWK_Archiwalny =0 and INWK_INW_Kod = " & _TAB.Rows(0).Item("INW_Kod") & ")", False)

                ' Zone rows keep their own INWS_Archiwalny value, which the WHERE clause already
                ' limits to 0.
                Case 3 'Strefy
                    'INWS_ID, INWS_INW_Kod, INWS_Numer, INWS_KodStrefy, INWS_Opis
                    Call Tabela_WykonajPolecenie("INSERT INTO INWS (INWS_INW_Kod, INWS_Numer, INWS_KodStrefy, INWS_Opis, INWS_Archiwalny,INWS_od,INWS_do) " & _
                                                 "SELECT " & _Lista_Inw_KOD & ", INWS_Numer, INWS_KodStrefy, INWS_Opis, INWS_Archiwalny,INWS_od,INWS_do FROM INWS AS INWS_1 " & _
                                                 "WHERE (INWS_Archiwalny =0 and INWS_INW_Kod = " & _TAB.Rows(0).Item("INW_Kod") & ")", False)
                ' People rows are copied with name, document number, zone and collector; only
                ' non-archived source rows are included.
                Case 4 'Osoby
                    'INWO_ID, INWO_INW_Kod, INWO_Nazwisko, INWO_NrDok, INWO_Strefa, INWO_Kolektor, INWO_Archiwalny 
                    Call Tabela_WykonajPolecenie("INSERT INTO INWO (INWO_INW_Kod, INWO_Nazwisko, INWO_NrDok, INWO_Strefa, INWO_Kolektor, INWO_Archiwalny) " & _
                                                  "SELECT " & _Lista_Inw_KOD & ", INWO_Nazwisko, INWO_NrDok, INWO_Strefa, INWO_Kolektor, INWO_Archiwalny  FROM INWO AS INWO_1 WHERE (INWO_Archiwalny =0 and INWO_INW_Kod = " & _TAB.Rows(0).Item("INW_Kod") & ")", False)
                Case 5 'Przedsiębiorstwo
                ' Element rows keep quantity, price, zone, collector and person, so the target
                ' gets the same stock values as the source.
                Case 6 'Elementy
                    'INWE_ID, INWE_INW_Kod, INWE_KOD1, INWE_Nazwa, INWE_Ilosc, INWE_Cena, INWE_Strefa, INWE_Kolektor, INWE_Osoba 
                    Call Tabela_WykonajPolecenie("INSERT INTO INWE " & _
                                                "(INWE_INW_Kod, " & _
                                                "INWE_KOD1, " & _
                                                "INWE_Nazwa, " & _
                                                "INWE_Ilosc, " & _
                                                "INWE_Cena, " & _
                                                "INWE_Strefa, " & _
                                                "INWE_Kolektor, " & _
                                                "INWE_Osoba, " & _
                                                "INWE_Archiwalny) " & _
                                                  "SELECT " & _Lista_Inw_KOD & ", " & _
                                                "INWE_KOD1, " & _
                                                "INWE_Nazwa, " & _
                                                "INWE_Ilosc, " & _
                                                "INWE_Cena, " & _
                                                "INWE_Strefa, " & _
                                                "INWE_Kolektor, " & _
                                                "INWE_Osoba, " & _
                                                "INWE_Archiwalny " & _
                                                "FROM INWE AS INWE_1 WHERE (INWE_Archiwalny =0 and INWE_INW_Kod = " & _TAB.Rows(0).Item("INW_Kod") & ")", False)
                Case 7 'Podsumowanie
            End Select

        End If
        ' OK is returned after every copy attempt, including tabs with no statement.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
