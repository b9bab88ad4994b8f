Imports JK_Biblioteka_3_5.JK_Rejestry
Imports JK_Biblioteka_3_5.Module_JK_Funkcje
Imports JK_Biblioteka_3_5.Module_JK_Tabele
Imports JK_Biblioteka_3_5.module_jk_progres
Imports JK_Biblioteka_3_5.JK_Progres
Imports JK_Biblioteka_3_5.Form_Komunikat_Module
Imports System.Data
Imports System.Windows.Forms.DataGridView

Module Module1

    ''' <summary>
    ''' Read together with _Lista_Inw_Status by every refresh below. The add, import and copy
    ''' buttons are enabled only when this is False and the status is none of "Zamknięta",
    ''' "Anulowana" or "Zakończona".
    ''' </summary>
    Public _Lista_Inw_Archiwalny As Boolean = False
    Public _Lista_Inw_Status As String = ""
    ''' <summary>
    ''' Inventory code that every list query in this module filters on. It is concatenated into the
    ''' SQL as a bare number, and it starts at -1.
    ''' </summary>
    Public _Lista_Inw_KOD As Int32 = -1
    ''' <summary>
    ''' Odswiez_DGV_Lista_INW reselects the row with this id after rebinding. At -1 the selection is
    ''' cleared instead.
    ''' </summary>
    Public _Lista_Inw_ID As Int32 = -1
    Public _Lista_InwE_ID As Int32 = -1

    Public _Lista_Kontrolny_ID As Int32 = -1

    Public _Lista_Osob_ID As Int32 = -1
    Public _Lista_Kolektorow_ID As Int32 = -1
    Public _Lista_Stref_ID As Int32 = -1
    Public _Lista_Master_ID As Int32 = -1

    ''' <summary>
    ''' One progress window is shared by zone generation and the master list refresh.
    ''' wynik_generowania_stref saves its label text first and puts it back at the end.
    ''' </summary>
    Public _status As New JK_Progres

    Public ComboBox_Kolektor_Text As String = ""
    Public ComboBox_Strefa_Text As String = ""
    Public ComboBox_Osoba_Text As String = ""
    ''' <summary>
    ''' wynik_generowania_stref overwrites this with the INWGS row count after each generated group,
    ''' and again after a failure.
    ''' </summary>
    Public _Liczba_wygenerowanych_stref As Int32 = 0

    ''' <summary>
    ''' Gives each bound row its own copy of its style. Under Mono the rows made from a RowTemplate
    ''' share one style object, so a RowPrePaint that colours one row would colour every row.
    ''' </summary>
    Public Sub DGV_Wlasny_Styl_Wierszy(ByVal sender As Object, ByVal e As DataGridViewBindingCompleteEventArgs)
        For Each wiersz As DataGridViewRow In DirectCast(sender, DataGridView).Rows
            wiersz.DefaultCellStyle = New DataGridViewCellStyle(wiersz.DefaultCellStyle)
        Next
    End Sub

    ''' <summary>
    ''' Gives back the zone filter expression once it holds only the @@ markers, numbers, texts in
    ''' apostrophes, comparisons, brackets, commas and AND, OR, NOT, LIKE, IN, IS, NULL or BETWEEN.
    ''' Anything else throws, and the caller shows it as a filter error, so no other SQL reaches
    ''' the query.
    ''' </summary>
    Public Function Wyrazenie_Filtru_Stref(ByVal _Tekst As String) As String
        ' The pattern is one atomic group repeated over the whole text, with optional spaces
        ' before each token. The two-character operators come before the single-character class,
        ' so "<=" is read as one token and not as "<" then "=". Keywords must end at a word
        ' boundary, so "ANDX" fails. Keywords are matched only in capitals, which is why both
        ' callers upper-case the text first. Example: "@@OD >= 100 AND @@SZTUK = 0" passes, while
        ' "@@OD > 1; X" fails on the semicolon. Empty or all-space text also passes.
        If Not System.Text.RegularExpressions.Regex.IsMatch(_Tekst, "^(?>\s*(?>@@KOD|@@OD|@@DO|@@SZTUK|-?\d+(\.\d+)?|'[^']*'|<>|!=|<=|>=|[=<>(),]|(AND|OR|NOT|LIKE|IN|IS|NULL|BETWEEN)\b))*\s*$") Then
            Throw New ArgumentException("Niedozwolone wyrażenie filtru: " & _Tekst)
        End If
        Return _Tekst
    End Function

    ''' <summary>
    ''' Runs the table script and up to five view scripts, each read from a text file in the program
    ''' folder. Each is run only when the matching object is absent from sys.objects, so running
    ''' this at every start leaves an existing database alone.
    ''' </summary>
    Public Sub Tabele()
        Dim MyReader As New IO.StreamReader(JK_LastChar(My.Application.Info.DirectoryPath, "\") & "sql.txt")
        Dim SQL1 As String = ""
        SQL1 = MyReader.ReadToEnd()
        MyReader.Close()
        Dim SQL As String = ""
        ' The whole table script is wrapped in IF NOT EXISTS … begin … end on dbo.INW. It
        ' therefore runs only when that one table is missing, and its text must be valid inside a
        ' begin/end block.
        SQL &= "IF not EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'[dbo].[INW]') AND type in (N'U'))" & vbCrLf
        SQL &= "begin" & vbCrLf
        SQL &= SQL1 & vbCrLf
        SQL &= "end" & vbCrLf
        Tabela_WykonajPolecenie(SQL, False)

        Dim _dt As DataTable
        ' Views are not wrapped like the table script, because CREATE VIEW must start its own
        ' batch. Instead each view is looked up in sys.objects, and its file is run as a separate
        ' command only when no row comes back.
        _dt = Tabela_Select("*", "sys.objects", "object_id = OBJECT_ID(N'[dbo].[View_INWO]') AND type in (N'V')", "", False)
        If _dt.Rows.Count = 0 Then
            MyReader = New IO.StreamReader(JK_LastChar(My.Application.Info.DirectoryPath, "\") & "sql_View_INWO.txt")
            SQL1 = ""
            SQL1 = MyReader.ReadToEnd()
            MyReader.Close()
            Tabela_WykonajPolecenie(SQL1, False)
        End If

        _dt = Tabela_Select("*", "sys.objects", "object_id = OBJECT_ID(N'[dbo].[View_INWE]') AND type in (N'V')", "", False)
        If _dt.Rows.Count = 0 Then
            MyReader = New IO.StreamReader(JK_LastChar(My.Application.Info.DirectoryPath, "\") & "sql_View_INWE.txt")
            SQL1 = ""
            SQL1 = MyReader.ReadToEnd()
            MyReader.Close()
            Tabela_WykonajPolecenie(SQL1, False)
        End If


        _dt = Tabela_Select("*", "sys.objects", "object_id = OBJECT_ID(N'[dbo].[View_Kontrolny]') AND type in (N'V')", "", False)
        If _dt.Rows.Count = 0 Then
            MyReader = New IO.StreamReader(JK_LastChar(My.Application.Info.DirectoryPath, "\") & "sql_View_INWE_Kontrolny.txt")
            SQL1 = ""
            SQL1 = MyReader.ReadToEnd()
            MyReader.Close()
            Tabela_WykonajPolecenie(SQL1, False)
        End If
        _dt = Tabela_Select("*", "sys.objects", "object_id = OBJECT_ID(N'[dbo].[View_Kontrolny1]') AND type in (N'V')", "", False)
        If _dt.Rows.Count = 0 Then
            MyReader = New IO.StreamReader(JK_LastChar(My.Application.Info.DirectoryPath, "\") & "sql_View_INWE_Kontrolny1.txt")
            SQL1 = ""
            SQL1 = MyReader.ReadToEnd()
            MyReader.Close()
            Tabela_WykonajPolecenie(SQL1, False)
        End If


        _dt = Tabela_Select("*", "sys.objects", "object_id = OBJECT_ID(N'[dbo].[View_INWS]') AND type in (N'V')", "", False)
        If _dt.Rows.Count = 0 Then
            MyReader = New IO.StreamReader(JK_LastChar(My.Application.Info.DirectoryPath, "\") & "sql_view_inws.txt")
            SQL1 = ""
            SQL1 = MyReader.ReadToEnd()
            MyReader.Close()
            Tabela_WykonajPolecenie(SQL1, False)
        End If
    End Sub

    ''' <summary>
    ''' Draws about 30 % of the numbers in each zone group of the current inventory as zones to
    ''' check. The drawn numbers are stored in INWGS, and the group is marked in INWGS1 so it is not
    ''' drawn again. The return value is the INWGS row count, or _ile when no group produced any
    ''' draw.
    ''' </summary>
    Public Function wynik_generowania_stref(ByVal _ile As Int32) As Int32

        Dim _Odp As Int32 = _ile
        Dim old As String = ""
        old = _status.Label.Text
        Try
            Dim parametr As Int32 = 0

            Dim _dt As DataTable
            ' One row comes back per INWS_od group of this inventory. The LEFT JOIN and HAVING
            ' MIN(INWGS1_od) IS NULL keep only groups with no marker in INWGS1 yet. The column od
            ' is the lowest INWS_Numer in the group and becomes the start of the draw range.
            _dt = Tabela_Select("INWS.INWS_od, MIN(INWS.INWS_Numer) AS od", "INWS LEFT OUTER JOIN INWGS1 ON INWS.INWS_od = INWGS1.INWGS1_od", "(INWS_ID <> 0) AND (INWS_INW_Kod = " & _Lista_Inw_KOD & ") GROUP BY INWS_od HAVING (MIN(INWGS1.INWGS1_od) IS NULL)", "INWS_od", False)
            For Each R As DataRow In _dt.Rows
                ' The group is marked before its numbers are drawn. A later call skips it whatever
                ' happens in the steps below.
                Tabela_Insert("inwgs1", "INWGS1_od", R.Item("INWS_od"), "INWGS1_ID", "INWGS1_ID", False)

                Dim _Dt1 As DataTable
                _Dt1 = Tabela_Select("COUNT(INWS_ID) AS ile", "INWS", "(INWS_ID <> 0) AND (INWS_INW_Kod = " & _Lista_Inw_KOD & ") and INWS_od =" & R.Item("INWS_od"), "", False)
                If _Dt1.Rows.Count > 0 Then
                    _status.Label.Text = "Generowanie stref do kontroli (od " & R.Item("INWS_od") & ")..."
                    JK_Progres_Pokaz_Center_Form(Form1, _status)
                    Dim _top As Int32
                    ' "/" divides as floating point, and the assignment rounds to even. Examples:
                    ' 10 rows give 3; 15 rows give 4.5, which becomes 4; 5 rows give 1.5, which
                    ' becomes 2; 1 row gives 0.3, which becomes 0, so that group is skipped.
                    _top = _Dt1.Rows(0).Item("ile") * 30 / 100
                    If _top > 0 Then
                        Dim losowa1 As New Random
                        Dim lista As New ArrayList
                        Dim ile As Integer = 0

                        ' This ends because _top is never more than the count of distinct values
                        ' in the range. Repeated draws are rejected by the IndexOf check. DoEvents
                        ' keeps the window responsive during the loop.
                        While ile <> _top
                            ' Random.Next excludes its upper bound. With od = 100 and ile = 10,
                            ' the values are 100 to 109, and three of them are kept.
                            Dim liczba As Integer = losowa1.Next(R.Item("od"), R.Item("od") + _Dt1.Rows(0).Item("ile"))
                            If lista.IndexOf(liczba) = -1 Then
                                lista.Add(liczba)
                                ile += 1
                            End If
                            If ile = _top Then Exit While
                            My.Application.DoEvents()
                        End While

                        For Each T As Object In lista
                            ' Each drawn number becomes one INWGS row. The numbers are inserted in
                            ' draw order, not sorted.
                            Tabela_Insert("inwgs", "INWGS_Numer", T, "INWGS_ID", "INWGS_ID", False)
                            My.Application.DoEvents()
                        Next

                        JK_Progres_Ukryj(_status)
                        parametr += _top

                        Dim _DT_GEN As DataTable
                        ' This counts every row in INWGS, with no inventory filter. The total
                        ' therefore includes zones drawn for earlier groups and calls.
                        _DT_GEN = Tabela_Select("count(INWGS_ID) as ile", "INWGS", "", "", False)
                        If _DT_GEN.Rows.Count > 0 Then
                            Module1._Liczba_wygenerowanych_stref = _DT_GEN.Rows(0).Item("ile")
                            _Odp = _DT_GEN.Rows(0).Item("ile")
                        Else
                            Module1._Liczba_wygenerowanych_stref = 0
                            _Odp = 0
                        End If

                    End If
                End If
            Next

            JK_Progres_Ukryj(_status)
            ' parametr is the sum of _top over the groups handled in this call, so the message
            ' shows only what this run added.
            Komunikat("Zielone", "ICO_Informacja", "Uwaga", "Wygenerowano " & parametr & " stref do kontroli.", "", "ICO_OK", "", "", True)

        Catch ex As Exception
            ' On any failure the progress window is hidden and the INWGS count is read again. The
            ' rows inserted before the error are then reflected in the return value before the
            ' error text is shown.
            JK_Progres_Ukryj(_status)

            Dim _DT_GEN As DataTable
            _DT_GEN = Tabela_Select("count(INWGS_ID) as ile", "INWGS", "", "", False)
            If _DT_GEN.Rows.Count > 0 Then
                Module1._Liczba_wygenerowanych_stref = _DT_GEN.Rows(0).Item("ile")
                _Odp = _DT_GEN.Rows(0).Item("ile")
            Else
                Module1._Liczba_wygenerowanych_stref = 0
                _Odp = 0
            End If

            Komunikat("Czerwone", "ICO_Uwaga", "Błąd", ex.Message, "", "ICO_OK", "", "", True)

        End Try
        ' Restores the label saved at the start, so the shared progress window shows its earlier
        ' text the next time it appears.
        _status.Label.Text = old

        Return _Odp
    End Function
    ''' <summary>
    ''' Stores a parameter/value pair in INWC. Apostrophes are doubled in both strings. When the
    ''' update call reports zero, the pair is inserted as a new row; otherwise the existing row
    ''' keeps its new value.
    ''' </summary>
    Public Sub Zapisz_INWC(ByVal _Par As String, ByVal _War As String)

        If Tabela_WykonajPolecenie("update INWC set INWC_Wartosc = '" & Replace(_War, "'", "''") & "' where INWC_Parametr = '" & Replace(_Par, "'", "''") & "'", False) = 0 Then
            Tabela_Insert("INWC", "INWC_Parametr, INWC_Wartosc", "'" & Replace(_Par, "'", "''") & "','" & Replace(_War, "'", "''") & "'", "INWC_ID", "INWC_ID", False)

        End If
    End Sub
    Public Function Odczytaj_INWC(ByVal _Par As String) As String
        Dim _dt As DataTable
        ' Only the first matching row is used if the parameter appears more than once.
        _dt = Tabela_Select("INWC_Wartosc", "INWC", "INWC_Parametr = '" & Replace(_Par, "'", "''") & "'", "", False)


        If _dt.Rows.Count > 0 Then
            Return _dt.Rows(0).Item("INWC_Wartosc")
        Else
            ' A missing parameter shows a message and returns an empty string, so callers get ""
            ' and not an exception.
            Komunikat("Czerwone", "ICO_Uwaga", "Uwaga!", "Brak parametru: " & _Par, "", "ICO_OK", "", "", True)
            Return ""
        End If
    End Function
    Public Sub Odswiez_DGV_Lista_INW()
        ' This flag is True only while the grid is being rebound. It is cleared before the row is
        ' reselected.
        Form1._czy_Odswiez_DGV_Lista_INW = True

        Form1.DGV_Lista_INW.AutoGenerateColumns = False
        ' When the archive box is unchecked, archival inventories are hidden. When checked, no
        ' condition is added, and the filter text below starts the clause on its own.
        Dim SQL_Where As String = IIf(Form1.CheckBox_Archiwalne.Checked = False, " (NOT (INW_Archiwalny = 1)) ", "")

        If Form1.TextBox_Filtruj.Text.Trim <> "" Then
            If SQL_Where.Trim <> "" Then SQL_Where &= " and "
            ' The search text is matched anywhere in INW_Firma or INW_Adres, with apostrophes
            ' doubled so it stays inside the LIKE literal.
            SQL_Where &= " ( INW_Firma like '%" & Form1.TextBox_Filtruj.Text.Trim.Replace("'", "''") & "%' or INW_Adres like '%" & Form1.TextBox_Filtruj.Text.Trim.Replace("'", "''") & "%' ) "
        End If

        ' The newest inventories come first. The four address parts are joined with spaces into
        ' one column under the name INW_Adres.
        Form1.DGV_Lista_INW.DataSource = Tabela_Select("INW_ID, INW_Kod, INW_Firma, ( INW_Adres + ' ' + INW_Adres1 + ' ' + INW_Adres2 + ' ' + INW_Adres3) as INW_Adres, INW_DataRozp, INW_STATUS, INW_DataZak, INW_Archiwalny", "INW", SQL_Where, "INW_ID desc", False)
        Form1.DGV_Lista_INW.Refresh()
        Form1._czy_Odswiez_DGV_Lista_INW = False

        If _Lista_Inw_ID > -1 Then
            For Each row As DataGridViewRow In Form1.DGV_Lista_INW.Rows
                ' Rows are compared by their DGV_Lista_INW_ID cell. Only the first match is
                ' selected and made visible.
                If row.Cells("DGV_Lista_INW_ID").Value = _Lista_Inw_ID Then
                    row.Selected = True
                    row.Visible = True
                    Exit For
                End If
            Next
        Else
            Form1.DGV_Lista_INW.ClearSelection()

        End If

        ' RowCount is shown after reselection, so the status line reflects the rows actually
        ' bound.
        Form1.TSL_Status.Text = "Liczba zapisów: " & Form1.DGV_Lista_INW.RowCount

    End Sub
    ''' <summary>
    ''' Shows the items of the current inventory from INWE, with a product id looked up per row from
    ''' INWM by the same KOD1. The same conditions as the item list apply, and the export button
    ''' follows the row count.
    ''' </summary>
    Public Sub Odswiez_DGV_Inwentxxxx(ByVal _Form As Form1)
        Dim _dt As DataTable
        Dim _czy As Boolean = False
        ' Editing stays allowed only for a non-archival inventory that is not closed, cancelled or
        ' finished. The same rule appears in the other refresh methods.
        _czy = Module1._Lista_Inw_Archiwalny = False And Module1._Lista_Inw_Status <> "Zamknięta" And Module1._Lista_Inw_Status <> "Anulowana" And Module1._Lista_Inw_Status <> "Zakończona"

        _Form.Button_Dodaj.Enabled = _czy
        _Form.Button_Import.Enabled = _czy
        _Form.Button_Kopiuj.Enabled = _czy

        _Form.DGV_Inwent.AutoGenerateColumns = False
        ' This correlated subquery returns the lowest non-archival INWM__ID_TOWARU for the row's
        ' KOD1 and inventory, or '' when there is none. It is used both as a selected column and
        ' inside filters.
        Dim _tow As String = " isnull((SELECT  min(INWM__ID_TOWARU)      FROM         INWM WHERE     (INWM_KOD1 = INWE.INWE_KOD1) AND (INWM_INW_Kod = INWE.INWE_INW_Kod) AND (NOT (INWM_Archiwalny = 1))),'') "
        Dim _Where As String = IIf(_Form.CheckBox_Archiwalne.Checked = False, " (NOT (INWE_Archiwalny = 1)) ", "")

        If _Form.TextBox_Filtruj.Text.Trim <> "" Then
            _Where = JK_Czy_Puste(_Where, " and ", True) & " ( " & _tow & " like  '%" & _Form.TextBox_Filtruj.Text.Trim.Replace("'", "''") & "%' or   INWE_Nazwa like '%" & _Form.TextBox_Filtruj.Text.Trim.Replace("'", "''") & "%' or INWE_KOD1 like '%" & _Form.TextBox_Filtruj.Text.Trim.Replace("'", "''") & "%'  or INWE_Strefa like '%" & _Form.TextBox_Filtruj.Text.Trim.Replace("'", "''") & "%' ) "
        End If

        _Where = JK_Czy_Puste(_Where, " and ", True) & " ( INWE_INW_Kod = " & Module1._Lista_Inw_KOD & " ) "

        Dim _txt2 As String
        _txt2 = Form1.footer_DGV_Inwent.JK_DGV_Header_Footer_Oddaj_Filtr(True)

        If _txt2.Trim <> "" Then
            ' The footer filter may name INWM__ID_TOWARU. A select-list alias is not visible in
            ' WHERE, so the name is replaced by the subquery itself.
            _txt2 = _txt2.Replace("INWM__ID_TOWARU", _tow)
            _Where = JK_Czy_Puste(_Where, " and ", True) & " ( " & _txt2 & " ) "
        End If

        ' When the TOP100 box is checked, " top (100) " is put before the column list. Only the
        ' 100 newest rows by INWE_ID are then loaded.
        _dt = Tabela_Select(IIf(_Form.CheckBox_TOP100.Checked = True, " top (100) ", "") & "INWE_ID, INWE_INW_Kod, INWE_KOD1, INWE_Nazwa, INWE_Ilosc, INWE_Cena, INWE_Strefa, INWE_Strefa2, INWE_Kolektor, INWE_Osoba, INWE_Archiwalny," & _tow & " AS INWM__ID_TOWARU, INWE_kr_kod", "INWE", _Where, "INWE_ID desc", False)

        _Form.DGV_Inwent.DataSource = _dt
        _Form.DGV_Inwent.Refresh()

        _Form.Button_Eksport.Enabled = _Form.DGV_Inwent.Rows.Count > 0

        _Form.DGV_Inwent.ClearSelection()
        _Form.TSL_Status.Text = "Liczba zapisów: " & _Form.DGV_Inwent.RowCount
        ' _pom_dgv is pointed at the grid just filled, and Timer1 is started. Every list refresh
        ' in this module ends the same way.
        _Form._pom_dgv = _Form.DGV_Inwent
        _Form.Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Lists, per zone, the plain scan count against the two control counts of the current
    ''' inventory. Add, import and copy stay off for this view.
    ''' </summary>
    Public Sub Odswiez_DGV_Kontrolny(ByVal _Form As Form1)

        _Form.Button_Dodaj.Enabled = False
        _Form.Button_Import.Enabled = False
        _Form.Button_Kopiuj.Enabled = False
        _Form.DGV_Kontrolny.AutoGenerateColumns = False
        Dim _dt As DataTable
        Dim _Select, _From, _Where, _Warunek, _Order As String
        _Where = ""

        If _Form.TextBox_Filtruj.Text.Trim <> "" Then
            ' The search text matches either zone column, both of which the derived table below
            ' provides.
            _Where = JK_Czy_Puste(_Where, " and ", True) & " (  INWE_Strefa like '%" & _Form.TextBox_Filtruj.Text.Trim.Replace("'", "''") & "%'  or INWE_Strefa2 like '%" & _Form.TextBox_Filtruj.Text.Trim.Replace("'", "''") & "%' ) "
        End If

        Dim _txt2 As String
        _txt2 = Form1.footer_DGV_Kontrolny.JK_DGV_Header_Footer_Oddaj_Filtr(True)

        If _txt2.Trim <> "" Then
            _Where = JK_Czy_Puste(_Where, " and ", True) & " ( " & _txt2 & " ) "
        End If

        _Select = "INWE_Strefa, INWE_Strefa2, Ilosc_E, IloscKK, IloscKB, CASE WHEN Ilosc_E = IloscKK AND  Ilosc_E = IloscKb THEN 'zgodne KK i KB' WHEN Ilosc_E = IloscKK AND Ilosc_E <> IloscKb THEN 'zgodne KK' WHEN Ilosc_E <> IloscKK AND  Ilosc_E = IloscKb THEN 'zgodne KB' ELSE 'niezgodne' END AS Zgodnosc"

        _From = "View_Kontrolny1"
        _Warunek = "((IloscKK <> 0) OR (IloscKB <> 0))"

        _Order = "Zgodnosc "

        ' Zgodnosc classifies each zone. A zone with Ilosc_E = 0 is 'brak zwykłego skanu'. Ilosc_E
        ' 5 with IloscKK 5 and IloscKB 4 gives 'zgodne KK'. 5 with 5 and 5 gives 'zgodne KK i KB'.
        ' 5 with 3 and 4 gives 'niezgodne'.
        _Select = "INWE_Strefa, IloscKK, IloscKB, Ilosc_E, CASE WHEN ilosc_e = 0 THEN 'brak zwykłego skanu' ELSE CASE WHEN Ilosc_E = IloscKK AND  Ilosc_E = IloscKb THEN 'zgodne KK i KB' WHEN Ilosc_E = IloscKK AND Ilosc_E <> IloscKb THEN 'zgodne KK' WHEN Ilosc_E <> IloscKK AND  Ilosc_E = IloscKb THEN 'zgodne KB' ELSE 'niezgodne' END END AS Zgodnosc"
        ' The derived table sums the control counts of View_Kontrolny1 per zone for this inventory
        ' and takes the largest Ilosc_E, using 0 when it is NULL. HAVING keeps only zones where at
        ' least one control count is non-zero.
        _From = "(SELECT     INWE_Strefa, MAX(INWE_Strefa2) AS INWE_Strefa2, SUM(IloscKK) AS IloscKK, SUM(IloscKB) AS IloscKB, ISNULL(MAX(Ilosc_E), 0) AS Ilosc_E FROM          View_Kontrolny1 WHERE INWE_INW_Kod = " & _Lista_Inw_KOD & " GROUP BY INWE_Strefa HAVING      (SUM(IloscKK) <> 0) OR (SUM(IloscKB) <> 0)) AS derivedtbl_1"
        ' The outer WHERE cannot see the alias Zgodnosc, so any filter text naming it gets the
        ' full CASE expression in its place.
        _Where = _Where.Replace("Zgodnosc", "CASE WHEN ilosc_e = 0 THEN 'brak zwykłego skanu' ELSE CASE WHEN Ilosc_E = IloscKK AND  Ilosc_E = IloscKb THEN 'zgodne KK i KB' WHEN Ilosc_E = IloscKK AND Ilosc_E <> IloscKb THEN 'zgodne KK' WHEN Ilosc_E <> IloscKK AND  Ilosc_E = IloscKb THEN 'zgodne KB' ELSE 'niezgodne' END END")
        _Warunek &= "  "
        ' The user filter, when present, is joined to _Warunek with " and ". Rows are ordered by
        ' the Zgodnosc alias, which ORDER BY is allowed to use.
        _dt = Tabela_Select(IIf(_Form.CheckBox_TOP100.Checked = True, " top (100) ", "") & _Select, _From, IIf(_Where.Trim <> "", _Where & " and ", "") & _Warunek, _Order, False)


        _Form.DGV_Kontrolny.DataSource = _dt
        _Form.DGV_Kontrolny.Refresh()

        _Form.Button_Eksport.Enabled = _Form.DGV_Kontrolny.Rows.Count > 0

        _Form.DGV_Kontrolny.ClearSelection()
        _Form.TSL_Status.Text = "Liczba zapisów: " & _Form.DGV_Kontrolny.RowCount
        _Form._pom_dgv = _Form.DGV_Kontrolny
        _Form.Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Loads item rows of the current inventory from View_INWE. The archival column is shown in
    ''' both the grid and its footer only while archival rows are requested.
    ''' </summary>
    Public Sub Odswiez_DGV_Inwent(ByVal _Form As Form1)
        _Form.DGV_Inwent.Columns("DGV_Inwent_Archiwalny").Visible = _Form.CheckBox_Archiwalne.Checked
        _Form.footer_DGV_Inwent.Columns(0).Visible = _Form.CheckBox_Archiwalne.Checked
        _Form.footer_DGV_Inwent.ClearSelection()

        Dim _dt As DataTable
        Dim _czy As Boolean = False
        _czy = Module1._Lista_Inw_Archiwalny = False And Module1._Lista_Inw_Status <> "Zamknięta" And Module1._Lista_Inw_Status <> "Anulowana" And Module1._Lista_Inw_Status <> "Zakończona"

        _Form.Button_Dodaj.Enabled = _czy
        _Form.Button_Import.Enabled = _czy
        _Form.Button_Kopiuj.Enabled = _czy

        _Form.DGV_Inwent.AutoGenerateColumns = False

        Dim _Where As String = IIf(_Form.CheckBox_Archiwalne.Checked = False, " (NOT (INWE_Archiwalny = 1)) ", "")

        If _Form.TextBox_Filtruj.Text.Trim <> "" Then
            ' Filters on INWM__ID_TOWARU by name. This works only because View_INWE exposes that
            ' column, unlike the INWE query in Odswiez_DGV_Inwentxxxx.
            _Where = JK_Czy_Puste(_Where, " and ", True) & " ( INWM__ID_TOWARU like  '%" & _Form.TextBox_Filtruj.Text.Trim.Replace("'", "''") & "%' or   INWE_Nazwa like '%" & _Form.TextBox_Filtruj.Text.Trim.Replace("'", "''") & "%' or INWE_KOD1 like '%" & _Form.TextBox_Filtruj.Text.Trim.Replace("'", "''") & "%'  or INWE_Strefa like '%" & _Form.TextBox_Filtruj.Text.Trim.Replace("'", "''") & "%'  or INWE_Strefa2 like '%" & _Form.TextBox_Filtruj.Text.Trim.Replace("'", "''") & "%' ) "
        End If

        _Where = JK_Czy_Puste(_Where, " and ", True) & " ( INWE_INW_Kod = " & Module1._Lista_Inw_KOD & " ) "

        Dim _txt2 As String
        _txt2 = Form1.footer_DGV_Inwent.JK_DGV_Header_Footer_Oddaj_Filtr(True)

        If _txt2.Trim <> "" Then _Where = JK_Czy_Puste(_Where, " and ", True) & " ( " & _txt2 & " ) "

        ' "*" binds every view column. With AutoGenerateColumns off, only the grid's designed
        ' columns whose data property matches are shown.
        _dt = Tabela_Select(IIf(_Form.CheckBox_TOP100.Checked = True, " top (100) ", "") & "*", "View_INWE", _Where, "INWE_ID desc", False)
        _Form.DGV_Inwent.DataSource = _dt

        _Form.DGV_Inwent.Refresh()
        _Form.Button_Eksport.Enabled = _Form.DGV_Inwent.Rows.Count > 0

        _Form.DGV_Inwent.ClearSelection()
        _Form.TSL_Status.Text = "Liczba zapisów: " & _Form.DGV_Inwent.RowCount
        _Form._pom_dgv = _Form.DGV_Inwent
        _Form.Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Builds per-person statistics straight from INWO joined to INWE. These are the first scan,
    ''' the last scan, the scan count, the distinct zone count and scans per hour. The footer filter
    ''' may use the statistic names, which are swapped for their expressions.
    ''' </summary>
    Public Sub Odswiez_DGV_Osobyxxxx(ByVal _Form As Form1)


        If Module1._Lista_Inw_Archiwalny = False Then
            If Module1._Lista_Inw_Status <> "Zamknięta" And Module1._Lista_Inw_Status <> "Anulowana" And Module1._Lista_Inw_Status <> "Zakończona" Then
                _Form.Button_Dodaj.Enabled = True
                _Form.Button_Import.Enabled = True
                _Form.Button_Kopiuj.Enabled = True
            Else

                _Form.Button_Dodaj.Enabled = False
                _Form.Button_Import.Enabled = False
                _Form.Button_Kopiuj.Enabled = False
            End If
        Else

            _Form.Button_Dodaj.Enabled = False
            _Form.Button_Import.Enabled = False
            _Form.Button_Kopiuj.Enabled = False
        End If

        _Form.DGV_Lista_Osob.AutoGenerateColumns = False

        Dim _tab, _Select, _od, _do, _ile, _str, _szyb As String
        _od = " MIN(CAST(INWE_1.INWE_czas AS datetime)) "
        _do = " MAX(CAST(INWE_1.INWE_czas AS datetime)) "
        _ile = " COUNT(INWE_1.INWE_czas) "
        ' Counts the distinct non-archival zones the person scanned in this inventory by grouping
        ' INWE_Strefa in a nested query.
        _str = " (SELECT COUNT(*) FROM (SELECT INWE_Strefa FROM INWE WHERE (NOT (INWE_Archiwalny = 1)) AND (INWE_INW_Kod = INWO.INWO_INW_Kod) AND (INWE_Osoba = INWO.INWO_Nazwisko) GROUP BY INWE_Strefa) AS derivedtbl_1) "
        ' COUNT and DATEDIFF are both integers, so both divisions truncate. Example: 250 scans
        ' over 179 minutes give 179/60 = 2 hours, so 125. A span under 60 minutes gives 0, which
        ' becomes 1, so the rate equals the scan count.
        _szyb = " ROUND(COUNT(INWE_1.INWE_czas) / CASE WHEN (DATEDIFF(minute, MIN(CAST(INWE_1.INWE_czas AS datetime)), MAX(CAST(INWE_1.INWE_czas AS datetime))) / 60) <= 0 THEN 1 ELSE (DATEDIFF(minute, MIN(CAST(INWE_1.INWE_czas AS datetime)), MAX(CAST(INWE_1.INWE_czas AS datetime))) / 60) END, 2) "
        _Select = "INWO.INWO_ID, INWO.INWO_INW_Kod, INWO.INWO_Nazwisko, INWO.INWO_NrDok, INWO.INWO_Strefa, INWO.INWO_Kolektor, INWO.INWO_Archiwalny, " & _od & " AS INWO_Start, " & _do & " AS INWO_Koniec, " & _ile & " AS INWO_Skanow, " & _str & " AS INWO_Stref, " & _szyb & " AS INWO_szybkosc"
        _tab = "INWO LEFT OUTER JOIN INWE AS INWE_1 ON INWO.INWO_INW_Kod = INWE_1.INWE_INW_Kod AND INWO.INWO_Nazwisko = INWE_1.INWE_Osoba"


        Dim _Where As String = ""

        ' The GROUP BY text is carried inside the WHERE string, so it reaches the query after the
        ' filter conditions.
        _Where = IIf(_Form.CheckBox_Archiwalne.Checked = False, " (NOT (INWO_Archiwalny = 1))  and ", "") & " ( INWO_INW_Kod = " & Module1._Lista_Inw_KOD & " )  GROUP BY INWO.INWO_ID, INWO.INWO_INW_Kod, INWO.INWO_Nazwisko, INWO.INWO_NrDok, INWO.INWO_Strefa, INWO.INWO_Kolektor, INWO.INWO_Archiwalny, INWE_1.INWE_Archiwalny " & _Where & ""
        Dim _txt2 As String
        _txt2 = Form1.footer_DGV_Lista_Osob.JK_DGV_Header_Footer_Oddaj_Filtr(True)

        If _txt2.Trim <> "" Then
            ' These are aliases of aggregate expressions, so the footer filter gets the
            ' expressions themselves in their place.
            _txt2 = _txt2.Replace("INWO_Start", _od)
            _txt2 = _txt2.Replace("INWO_Koniec", _do)
            _txt2 = _txt2.Replace("INWO_Skanow", _ile)
            _txt2 = _txt2.Replace("INWO_Stref", _str)
            _txt2 = _txt2.Replace("INWO_szybkosc", _szyb)

            ' The footer filter is put in front, so it stays ahead of the GROUP BY text that is
            ' already in _Where.
            _Where = " ( " & _txt2 & " ) " & JK_Czy_Puste(_Where, " and ", False)
        End If

        ' The HAVING part comes last, after GROUP BY. It repeats the inventory condition, excludes
        ' archival scans and adds the name search.
        _Where &= "HAVING  ( INWO_INW_Kod = " & Module1._Lista_Inw_KOD & " )  AND (NOT (INWE_1.INWE_Archiwalny = 1)) " & IIf(_Form.TextBox_Filtruj.Text.Trim <> "", " and  (  INWO_Nazwisko like '%" & _Form.TextBox_Filtruj.Text.Trim.Replace("'", "''") & "%'  )", "")

        Dim _order As String = "INWO.INWO_Nazwisko"

        _Form.DGV_Lista_Osob.DataSource = Tabela_Select(IIf(_Form.CheckBox_TOP100.Checked = True, " top (100) ", "") & _Select, _tab, _Where, _order, False)
        _Form.DGV_Lista_Osob.Refresh()
        _Form.Button_Eksport.Enabled = _Form.DGV_Lista_Osob.Rows.Count > 0
        _Form.DGV_Lista_Osob.ClearSelection()

        _Form.TSL_Status.Text = "Liczba zapisów: " & _Form.DGV_Lista_Osob.RowCount

        _Form._pom_dgv = _Form.DGV_Lista_Osob
        _Form.Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Lists people of the current inventory from View_INWO, which already holds the start, end,
    ''' scan count, zone count and speed columns. No alias replacement is needed here.
    ''' </summary>
    Public Sub Odswiez_DGV_Osoby(ByVal _Form As Form1)
        _Form.DGV_Lista_Osob.Columns("DGV_Lista_Osob_Archiwalny").Visible = _Form.CheckBox_Archiwalne.Checked
        _Form.footer_DGV_Lista_Osob.Columns(0).Visible = _Form.CheckBox_Archiwalne.Checked
        _Form.footer_DGV_Lista_Osob.ClearSelection()

        If Module1._Lista_Inw_Archiwalny = False Then
            If Module1._Lista_Inw_Status <> "Zamknięta" And Module1._Lista_Inw_Status <> "Anulowana" And Module1._Lista_Inw_Status <> "Zakończona" Then
                _Form.Button_Dodaj.Enabled = True
                _Form.Button_Import.Enabled = True
                _Form.Button_Kopiuj.Enabled = True
            Else

                _Form.Button_Dodaj.Enabled = False
                _Form.Button_Import.Enabled = False
                _Form.Button_Kopiuj.Enabled = False
            End If
        Else

            _Form.Button_Dodaj.Enabled = False
            _Form.Button_Import.Enabled = False
            _Form.Button_Kopiuj.Enabled = False
        End If

        _Form.DGV_Lista_Osob.AutoGenerateColumns = False

        Dim _tab, _Select, _order, _Where, _txt2 As String

        _Select = "INWO_ID, INWO_INW_Kod, INWO_Nazwisko, INWO_NrDok, INWO_Strefa, INWO_Kolektor, INWO_Archiwalny, INWO_Start, INWO_Koniec, INWO_Skanow, INWO_Stref, INWO_szybkosc"
        _tab = "View_INWO"
        _Where = ""

        ' With archival rows hidden, both the person and the scan archive flags must be 0. The
        ' inventory condition is always present.
        _Where = IIf(_Form.CheckBox_Archiwalne.Checked = False, " (NOT (INWE_Archiwalny = 1))  and  (NOT (INWO_Archiwalny = 1))  and ", "") & " ( INWO_INW_Kod = " & Module1._Lista_Inw_KOD & " )   " & _Where & ""

        _txt2 = ""
        _txt2 = _Form.footer_DGV_Lista_Osob.JK_DGV_Header_Footer_Oddaj_Filtr(True)
        If _txt2.Trim <> "" Then
            ' The footer filter goes in front of the existing conditions.
            _Where = " ( " & _txt2 & " ) " & JK_Czy_Puste(_Where, " and ", False)
        End If

        ' The search matches INWO_Nazwisko only.
        _Where &= IIf(_Form.TextBox_Filtruj.Text.Trim <> "", " and  (  INWO_Nazwisko like '%" & _Form.TextBox_Filtruj.Text.Trim.Replace("'", "''") & "%'  )", "")

        _order = "INWO_Nazwisko"

        _Form.DGV_Lista_Osob.DataSource = Tabela_Select(IIf(_Form.CheckBox_TOP100.Checked = True, " top (100) ", "") & _Select, _tab, _Where, _order, False)
        _Form.DGV_Lista_Osob.Refresh()
        _Form.Button_Eksport.Enabled = _Form.DGV_Lista_Osob.Rows.Count > 0
        _Form.DGV_Lista_Osob.ClearSelection()

        _Form.TSL_Status.Text = "Liczba zapisów: " & _Form.DGV_Lista_Osob.RowCount

        _Form._pom_dgv = _Form.DGV_Lista_Osob
        _Form.Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Lists zones of the current inventory from INWS, each with its summed non-archival INWE_Ilosc
    ''' computed by a subquery. Text containing "@@" is treated as an expression over zone fields;
    ''' any other text is treated as a plain search.
    ''' </summary>
    Public Sub Odswiez_DGV_Strefyxxx(ByVal _Form As Form1)
        Dim _czy As Boolean = False
        _czy = Module1._Lista_Inw_Archiwalny = False And Module1._Lista_Inw_Status <> "Zamknięta" And Module1._Lista_Inw_Status <> "Anulowana" And Module1._Lista_Inw_Status <> "Zakończona"

        _Form.Button_Dodaj.Enabled = _czy
        _Form.Button_Import.Enabled = _czy
        _Form.Button_Kopiuj.Enabled = _czy

        _Form.DGV_Lista_Stref.AutoGenerateColumns = False
        ' Sums INWE_Ilosc for this zone code and inventory, or 0 when no scans exist. It is used
        ' both as the column DGV_Lista_Stref_ile and in footer filters.
        Dim _Ile As String = " ISNULL((SELECT     SUM(INWE_Ilosc) AS Expr1 FROM INWE WHERE     (INWE_INW_Kod =INWS_INW_Kod) AND (NOT (INWE_Archiwalny = 1)) " & "GROUP BY INWE_Strefa HAVING      (INWE_Strefa = INWS.INWS_KodStrefy)), 0) "
        Dim SQL_Where As String = IIf(_Form.CheckBox_Archiwalne.Checked = False, " (NOT (INWS_Archiwalny = 1)) ", "")

        Try

            If _Form.TextBox_Filtruj.Text.Trim <> "" Then

                If InStr(_Form.TextBox_Filtruj.Text.Trim, "@@") > 0 Then
                    ' The text is upper-cased before checking, so quoted text is upper-cased too:
                    ' 'ab' becomes 'AB'. @@KOD, @@OD and @@DO map to zone columns, and @@SZTUK
                    ' maps to a count of INWE rows for the zone. For example, "@@SZTUK = 0"
                    ' selects zones with no scans.
                    SQL_Where = JK_Czy_Puste(SQL_Where, " and ", True) & " ( " & Wyrazenie_Filtru_Stref(_Form.TextBox_Filtruj.Text.Trim.ToUpper).Replace("@@KOD", "INWS_KodStrefy").Replace("@@OD", "INWS_od").Replace("@@DO", "INWS_do").Replace("@@SZTUK", "ISNULL ((SELECT     TOP (1) COUNT(INWE_ID) AS Expr1" & " FROM INWE " & " WHERE (INWE_INW_Kod = INWS.INWS_INW_Kod) AND (INWS.INWS_KodStrefy = INWE_Strefa)" & " GROUP BY INWE_Strefa), 0)") & " ) "
                Else
                    ' Without "@@", the text is matched with LIKE against the zone code and
                    ' description.
                    SQL_Where = JK_Czy_Puste(SQL_Where, " and ", True) & " (  INWS_KodStrefy like '%" & _Form.TextBox_Filtruj.Text.Trim.Replace("'", "''") & "%' or INWS_Opis like '%" & _Form.TextBox_Filtruj.Text.Trim.Replace("'", "''") & "%' ) "
                End If
            End If

            SQL_Where = JK_Czy_Puste(SQL_Where, " and ", True) & " ( INWS_INW_Kod = " & Module1._Lista_Inw_KOD & " ) "

            Dim _txt2 As String
            _txt2 = Form1.footer_DGV_Lista_Stref.JK_DGV_Header_Footer_Oddaj_Filtr(True)

            If _txt2.Trim <> "" Then
                ' The alias DGV_Lista_Stref_ile cannot be used in WHERE, so the footer filter gets
                ' the subquery in its place.
                _txt2 = _txt2.Replace("DGV_Lista_Stref_ile", _Ile)
                SQL_Where = JK_Czy_Puste(SQL_Where, " and ", True) & " ( " & _txt2 & " ) "
            End If

            _Form.DGV_Lista_Stref.DataSource = Tabela_Select(IIf(_Form.CheckBox_TOP100.Checked = True, " top (100) ", "") & "*, " & _Ile & " AS DGV_Lista_Stref_ile", "INWS", SQL_Where, "INWS_ID DESC", False)
        Catch ex As Exception
            ' A rejected "@@" expression or a failing query both end here. The grid is emptied,
            ' and the error text goes through Komunikat_Podziel into the message.
            _Form.DGV_Lista_Stref.DataSource = Nothing
            Komunikat("Czerwone", "ICO_Uwaga", "Błąd", "Błąd filtru SQL!||" & Komunikat_Podziel(ex.Message, "|"), "", "ICO_OK", "", "", True)

        End Try

        _Form.DGV_Lista_Stref.Refresh()
        _Form.Button_Eksport.Enabled = _Form.DGV_Lista_Stref.Rows.Count > 0

        _Form.DGV_Lista_Stref.ClearSelection()
        _Form.TSL_Status.Text = "Liczba zapisów: " & _Form.DGV_Lista_Stref.RowCount
        _Form._pom_dgv = _Form.DGV_Lista_Stref
        _Form.Timer1.Enabled = True
    End Sub
    Public Sub Odswiez_DGV_Strefy(ByVal _Form As Form1)
        _Form.DGV_Lista_Stref.Columns("DGV_Lista_Stref_Archiwalny").Visible = _Form.CheckBox_Archiwalne.Checked
        _Form.footer_DGV_Lista_Stref.Columns(0).Visible = _Form.CheckBox_Archiwalne.Checked
        _Form.footer_DGV_Lista_Stref.ClearSelection()

        Dim _czy As Boolean = False
        _czy = Module1._Lista_Inw_Archiwalny = False And Module1._Lista_Inw_Status <> "Zamknięta" And Module1._Lista_Inw_Status <> "Anulowana" And Module1._Lista_Inw_Status <> "Zakończona"

        _Form.Button_Dodaj.Enabled = _czy
        _Form.Button_Import.Enabled = _czy
        _Form.Button_Kopiuj.Enabled = _czy

        _Form.DGV_Lista_Stref.AutoGenerateColumns = False

        Dim SQL_Where As String = IIf(_Form.CheckBox_Archiwalne.Checked = False, " (NOT (INWS_Archiwalny = 1)) ", "")


        Try

            If _Form.TextBox_Filtruj.Text.Trim <> "" Then

                If InStr(_Form.TextBox_Filtruj.Text.Trim, "@@") > 0 Then
                    ' @@SZTUK becomes DGV_Lista_Stref_ile, which only works because that name is a
                    ' column of View_INWS.
                    SQL_Where = JK_Czy_Puste(SQL_Where, " and ", True) & " ( " & Wyrazenie_Filtru_Stref(_Form.TextBox_Filtruj.Text.Trim.ToUpper).Replace("@@KOD", "INWS_KodStrefy").Replace("@@OD", "INWS_od").Replace("@@DO", "INWS_do").Replace("@@SZTUK", "DGV_Lista_Stref_ile") & " ) "
                Else
                    SQL_Where = JK_Czy_Puste(SQL_Where, " and ", True) & " (  INWS_KodStrefy like '%" & _Form.TextBox_Filtruj.Text.Trim.Replace("'", "''") & "%' or INWS_Opis like '%" & _Form.TextBox_Filtruj.Text.Trim.Replace("'", "''") & "%' ) "
                End If
            End If

            SQL_Where = JK_Czy_Puste(SQL_Where, " and ", True) & " ( INWS_INW_Kod = " & Module1._Lista_Inw_KOD & " ) "

            Dim _txt2 As String
            _txt2 = Form1.footer_DGV_Lista_Stref.JK_DGV_Header_Footer_Oddaj_Filtr(True)

            If _txt2.Trim <> "" Then SQL_Where = JK_Czy_Puste(SQL_Where, " and ", True) & " ( " & _txt2 & " ) "

            _Form.DGV_Lista_Stref.DataSource = Tabela_Select(IIf(_Form.CheckBox_TOP100.Checked = True, " top (100) ", "") & "*", "View_INWS", SQL_Where, "INWS_ID DESC", False)

        Catch ex As Exception
            _Form.DGV_Lista_Stref.DataSource = Nothing
            Komunikat("Czerwone", "ICO_Uwaga", "Błąd", "Błąd filtru SQL!||" & Komunikat_Podziel(ex.Message, "|"), "", "ICO_OK", "", "", True)

        End Try

        _Form.DGV_Lista_Stref.Refresh()
        _Form.Button_Eksport.Enabled = _Form.DGV_Lista_Stref.Rows.Count > 0

        _Form.DGV_Lista_Stref.ClearSelection()
        _Form.TSL_Status.Text = "Liczba zapisów: " & _Form.DGV_Lista_Stref.RowCount
        _Form._pom_dgv = _Form.DGV_Lista_Stref
        _Form.Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Lists the collectors of the current inventory from INWK, ordered by number. Conditions are
    ''' joined with " and " by hand, and no footer filter applies here.
    ''' </summary>
    Public Sub Odswiez_DGV_Kolektory(ByVal _Form As Form1)

        _Form.DGV_Kolektory.Columns("DGV_Kolektory_Archiwalny").Visible = _Form.CheckBox_Archiwalne.Checked
        Dim _Where As String
        If Module1._Lista_Inw_Archiwalny = False Then
            If Module1._Lista_Inw_Status <> "Zamknięta" And Module1._Lista_Inw_Status <> "Anulowana" And Module1._Lista_Inw_Status <> "Zakończona" Then
                _Form.Button_Dodaj.Enabled = True
                _Form.Button_Import.Enabled = True
                _Form.Button_Kopiuj.Enabled = True
            Else

                _Form.Button_Dodaj.Enabled = False
                _Form.Button_Import.Enabled = False
                _Form.Button_Kopiuj.Enabled = False
            End If
        Else

            _Form.Button_Dodaj.Enabled = False
            _Form.Button_Import.Enabled = False
            _Form.Button_Kopiuj.Enabled = False
        End If

        _Form.DGV_Kolektory.AutoGenerateColumns = False
        _Where = IIf(_Form.CheckBox_Archiwalne.Checked = False, " (NOT (INWK_Archiwalny = 1)) ", "")
        If _Form.TextBox_Filtruj.Text.Trim <> "" Then
            If _Where.Trim <> "" Then _Where &= " and "
            _Where &= " (  INWK_Numer like '%" & _Form.TextBox_Filtruj.Text.Trim.Replace("'", "''") & "%'  ) "
        End If

        If _Where.Trim <> "" Then _Where &= " and "
        _Where &= " ( INWK_INW_Kod = " & Module1._Lista_Inw_KOD & " ) "

        _Form.DGV_Kolektory.DataSource = Tabela_Select(IIf(_Form.CheckBox_TOP100.Checked = True, " top (100) ", "") & "INWK_ID, INWK_INW_Kod, INWK_Numer, INWK_Opis, INWK_Archiwalny", "INWK", _Where, "INWK_Numer", False)
        _Form.DGV_Kolektory.Refresh()
        _Form.Button_Eksport.Enabled = _Form.DGV_Kolektory.Rows.Count > 0

        _Form.DGV_Kolektory.ClearSelection()
        _Form.TSL_Status.Text = "Liczba zapisów: " & _Form.DGV_Kolektory.RowCount
        _Form._pom_dgv = _Form.DGV_Kolektory
        _Form.Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Loads the master product list from INWM. The grid is hidden and the shared progress window
    ''' shown while it loads. Editing buttons follow their own rule here: they are on only when the
    ''' inventory is not archival and its status is "Nowa (nie rozpoczęta)".
    ''' </summary>
    Public Sub Odswiez_DGV_Master(ByVal _Form As Form1)

        Dim _dt As DataTable
        _Form.DGV_Master.Columns("DGV_Master_Archiwalny").Visible = _Form.CheckBox_Archiwalne.Checked
        _Form.footer_DGV_Master.Columns(0).Visible = _Form.CheckBox_Archiwalne.Checked
        _Form.footer_DGV_Master.ClearSelection()
        _Form.DGV_Master.Visible = False

        JK_Progres_Pokaz_Center_Form(_Form, _status)

        If Module1._Lista_Inw_Archiwalny = False Then
            If Module1._Lista_Inw_Status = "Nowa (nie rozpoczęta)" Then

                _Form.Button_Dodaj.Enabled = True
                _Form.Button_Edytuj.Enabled = True
                _Form.Button_Import.Enabled = True


                ' Export stays available for any non-archival inventory whatever its status. It is
                ' turned off later only when no rows are loaded.
                _Form.Button_Eksport.Enabled = True

            Else
                _Form.Button_Dodaj.Enabled = False
                _Form.Button_Edytuj.Enabled = False
                _Form.Button_Import.Enabled = False


                _Form.Button_Eksport.Enabled = True
            End If
        Else

            _Form.Button_Dodaj.Enabled = False
            _Form.Button_Edytuj.Enabled = False
            _Form.Button_Import.Enabled = False


            _Form.Button_Eksport.Enabled = False
        End If


        _Form.DGV_Master.AutoGenerateColumns = False
        Dim _Where As String = IIf(_Form.CheckBox_Archiwalne.Checked = False, " (NOT (INWM_Archiwalny = 1)) ", "")

        If _Form.TextBox_Filtruj.Text.Trim <> "" Then
            _Where = JK_Czy_Puste(_Where, " and ", True) & " (  INWM_KOD1 like '%" & _Form.TextBox_Filtruj.Text.Trim.Replace("'", "''") & "%' or  INWM_KOD2 like '%" & _Form.TextBox_Filtruj.Text.Trim.Replace("'", "''") & "%' or INWM_Nazwa like '%" & _Form.TextBox_Filtruj.Text.Trim.Replace("'", "''") & "%' ) "
        End If

        _Where = JK_Czy_Puste(_Where, " and ", True) & " ( INWM_INW_Kod = " & Module1._Lista_Inw_KOD & " ) "
        Dim _txt2 As String
        _txt2 = Form1.footer_DGV_Master.JK_DGV_Header_Footer_Oddaj_Filtr(True)

        If _txt2.Trim <> "" Then _Where = JK_Czy_Puste(_Where, " and ", True) & " ( " & _txt2 & " ) "

        _dt = Tabela_Select(IIf(_Form.CheckBox_TOP100.Checked = True, " top (100) ", "") & " *", "INWM", _Where, "INWM_KOD1", False)
        _Form.DGV_Master.DataSource = _dt
        _Form.DGV_Master.Refresh()
        ' This can only lower the export state set above. An archival inventory keeps export off
        ' even when rows exist.
        If _Form.Button_Eksport.Enabled = True Then
            _Form.Button_Eksport.Enabled = _Form.DGV_Master.Rows.Count > 0
        End If

        _Form.DGV_Master.ClearSelection()
        _Form.TSL_Status.Text = "Liczba zapisów: " & _Form.DGV_Master.RowCount
        _Form._pom_dgv = _Form.DGV_Master
        _Form.DGV_Master.Refresh()
        _Form.Timer1.Enabled = True
        _status.Label.Text = "Wczytywanie danych ..."
        JK_Progres_Ukryj(_status)
        _Form.DGV_Master.Visible = True
    End Sub
    ''' <summary>
    ''' Sets the editing buttons from the selected row and copies its id into _DGV_ID. The grid must
    ''' have columns named after itself, such as DGV_Kolektory_ID and DGV_Kolektory_Archiwalny.
    ''' </summary>
    Public Sub DGV_SelectionChanged(ByVal _form As Form1, ByVal _sender As DataGridView, ByRef _DGV_ID As Integer)

        If Module1._Lista_Inw_Archiwalny = False Then
            ' The control grid DGV_Kontrolny falls into the Else branch, so every editing button
            ' is disabled for it.
            If Module1._Lista_Inw_Status <> "Zamknięta" And Module1._Lista_Inw_Status <> "Anulowana" And Module1._Lista_Inw_Status <> "Zakończona" And _sender.Name <> _form.DGV_Kontrolny.Name Then
                _form.Button_Import.Enabled = True
                _form.Button_Kopiuj.Enabled = True
                _form.Button_Dodaj.Enabled = True

                If _sender.SelectedCells.Count > 0 Then
                    ' The id comes from the row of the first selected cell. _DGV_ID keeps its old
                    ' value when nothing is selected.
                    _DGV_ID = _sender.Rows(_sender.SelectedCells(0).RowIndex).Cells(_sender.Name & "_ID").Value
                    ' An archival row can be viewed but not edited or deleted.
                    If CBool(_sender.Rows(_sender.SelectedCells(0).RowIndex).Cells(_sender.Name & "_Archiwalny").Value) Then
                        _form.Button_Edytuj.Enabled = False
                        _form.Button_Usun.Enabled = False
                        _form.Button_Usun_Opcje.Enabled = False
                    Else

                        _form.Button_Edytuj.Enabled = True
                        _form.Button_Usun.Enabled = True
                        _form.Button_Usun_Opcje.Enabled = True
                    End If
                Else
                    _form.Button_Edytuj.Enabled = False
                    _form.Button_Usun.Enabled = False
                    _form.Button_Usun_Opcje.Enabled = False
                End If


            Else
                _form.Button_Dodaj.Enabled = False
                _form.Button_Edytuj.Enabled = False
                _form.Button_Usun.Enabled = False
                _form.Button_Usun_Opcje.Enabled = False

                _form.Button_Import.Enabled = False
                _form.Button_Kopiuj.Enabled = False

            End If
        Else

            _form.Button_Dodaj.Enabled = False
            _form.Button_Edytuj.Enabled = False
            _form.Button_Usun.Enabled = False
            _form.Button_Usun_Opcje.Enabled = False

            _form.Button_Import.Enabled = False
            _form.Button_Kopiuj.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' Fills the backup list with the *.bac files from the folder stored in the registry value
    ''' "Ścieżka do folderu kopii zapasowych". The file name, creation time and size are shown for
    ''' each file. Rows are added by hand, so the grid is cleared first.
    ''' </summary>
    Public Sub Odswiez_ListeKopii(ByVal _Form As Form1)
        Dim SciezkaDoFolderu As String = JK_LastChar(Rejestr_Odczytaj("Ścieżka do folderu kopii zapasowych").ToString.Trim(), "\")
        Form1.Label14.Text = "Lista dostępnych kopii danych - " & SciezkaDoFolderu
        ''DirectoryInfo - informacje o folderze do pliku
        Dim direct As New System.IO.DirectoryInfo(SciezkaDoFolderu)
        ''Pliki w danym katalogu - oddajemy tylko pliki o rozszerzeniu .bac
        Dim files() As System.IO.FileInfo = direct.GetFiles("*.bac")
        Dim _row As Int32

        Form1.DGV_Kopia.Rows.Clear()
        ''Pętla przechodzaca po wszystkich plikach
        For Each _fail As System.IO.FileInfo In files
            If _Form.TextBox_Filtruj.Text.Trim <> "" Then
                ' A file is listed when its name contains the search text anywhere.
                If InStr(_fail.Name, _Form.TextBox_Filtruj.Text.Trim) > 0 Then

                    ''Jeżeli plik pasuje do warunku to dodajemy go do listy plików oraz aktualizujemy jego rozmiar
                    _row = Form1.DGV_Kopia.Rows.Add(1)
                    ' Rows.Add(1) adds one empty row and returns its index, which the next three
                    ' lines fill.
                    Form1.DGV_Kopia.Rows(_row).Cells("DGV_Kopia_Nazwa").Value = _fail.Name
                    ' The creation time is written as text in the form yyyy-MM-dd HH:mm:ss.
                    Form1.DGV_Kopia.Rows(_row).Cells("DGV_Kopia_Data").Value = Format(_fail.CreationTime, "yyyy-MM-dd HH:mm:ss")
                    Form1.DGV_Kopia.Rows(_row).Cells("DGV_Kopia_Rozmiar").Value = _fail.Length
                End If
            Else
                _row = Form1.DGV_Kopia.Rows.Add(1)
                Form1.DGV_Kopia.Rows(_row).Cells("DGV_Kopia_Nazwa").Value = _fail.Name
                Form1.DGV_Kopia.Rows(_row).Cells("DGV_Kopia_Data").Value = Format(_fail.CreationTime, "yyyy-MM-dd HH:mm:ss")
                Form1.DGV_Kopia.Rows(_row).Cells("DGV_Kopia_Rozmiar").Value = _fail.Length
            End If

        Next

        Form1.DGV_Kopia.Refresh()
        Form1.DGV_Kopia.ClearSelection()

    End Sub
    ''' <summary>
    ''' Blocks every typed character except digits, comma, dot and space. Tab, Backspace and Enter
    ''' are let through first. It is meant for KeyPress handlers of numeric fields.
    ''' </summary>
    Public Sub JK_Czy_Digital(ByRef e As KeyPressEventArgs)

        ' Keys.Tab, Keys.Back and Keys.Enter have the values 9, 8 and 13. These match the
        ' character codes of those keys, so Asc can be compared with them directly.
        If Asc(e.KeyChar) <> Keys.Tab And Asc(e.KeyChar) <> Keys.Back And Asc(e.KeyChar) <> Keys.Enter Then
            If InStr("0123456789,. ", e.KeyChar) = 0 Then e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same as JK_Czy_Digital, but digits only. Comma, dot and space are rejected, so the field
    ''' holds whole numbers typed by hand.
    ''' </summary>
    Public Sub JK_Czy_Int(ByRef e As KeyPressEventArgs)

        If Asc(e.KeyChar) <> Keys.Tab And Asc(e.KeyChar) <> Keys.Back And Asc(e.KeyChar) <> Keys.Enter Then
            If InStr("0123456789", e.KeyChar) = 0 Then e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' _form is late bound, so any form with Button_FiltrujKsuj and Button_Filtruj can pass itself.
    ''' </summary>
    Public Sub JK_CellBeginEdit(ByVal _form As Object, ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs)
        ' Row 0 is the row whose cells are read as filter values elsewhere in this module.
        ' Starting to edit it turns the filter buttons on.
        If e.RowIndex = 0 Then
            _form.Button_FiltrujKsuj.Enabled = True
            _form.Button_Filtruj.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' When a change happens below the first row, the first row's cell in the same column is
    ''' checked. A non-empty value turns the filter buttons on. An empty value turns them off only
    ''' when TextBox_Filtruj is also empty.
    ''' </summary>
    Public Sub JK_CellValueChanged(ByVal _form As Object, ByVal _DGV As DataGridView, ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        If _DGV.Rows.Count > 0 Then
            If e.RowIndex > 0 Then
                If JK_Nothing(_DGV.Rows(0).Cells(e.ColumnIndex).Value, "").ToString.Trim <> "" Then
                    _form.Button_FiltrujKsuj.Enabled = True
                    _form.Button_Filtruj.Enabled = True
                Else
                    If _form.TextBox_Filtruj.Text.Trim = "" Then
                        _form.Button_FiltrujKsuj.Enabled = False
                        _form.Button_Filtruj.Enabled = False
                    End If
                End If

            End If
        End If
    End Sub
    ''' <summary>
    ''' After any edit, the first-row cell of the edited column decides the filter buttons. The rule
    ''' is the same as in JK_CellValueChanged, but without the row checks.
    ''' </summary>
    Public Sub JK_CellEndEdit(ByVal _form As Object, ByVal _DGV As DataGridView, ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        If JK_Nothing(_DGV.Rows(0).Cells(e.ColumnIndex).Value, "").ToString.Trim <> "" Then
            _form.Button_FiltrujKsuj.Enabled = True
            _form.Button_Filtruj.Enabled = True
        Else
            If _form.TextBox_Filtruj.Text.Trim = "" Then
                _form.Button_FiltrujKsuj.Enabled = False
                _form.Button_Filtruj.Enabled = False
            End If
        End If
    End Sub
End Module
