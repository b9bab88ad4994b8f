''' <summary>
''' Lets the user pick an import format from the INWI table, shows its description and delegates
''' loading to Module_Wczytywanie, passing this form. Saving writes every row of _TAB into INWM
''' under _Lista_Inw_KOD and closes the form with DialogResult.OK. The _load flag mutes the format
''' combo's change handler while Load binds and resets it, so Wczytaj is enabled by a user's choice
''' rather than by the binding.
''' </summary>
Public Class Form_Import
    ''' <summary>
    ''' Starts True, so selection events raised before or during Form_Import_Load return at once;
    ''' Load clears it only after the combo is reset.
    ''' </summary>
    Public _load As Boolean = True
    ''' <summary>
    ''' Must be assigned before Zapisz is clicked and must carry every INWM_ column read in the save
    ''' loop.
    ''' </summary>
    Public _TAB As DataTable

    Private L As Integer = 0
    
    Private Sub Form_Import_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _load = True
        ' Sorted by INWI_Nazwa; each row's INWI_OPIS becomes the text shown in TextBox_Opis.
        Dim tab As DataTable = JK_Biblioteka_3_5.Module_JK_Tabele.Tabela_Select("*", "INWI", "", "INWI_Nazwa", False)
        ComboBox_Format.DataSource = tab
        ComboBox_Format.DisplayMember = "INWI_Nazwa"
        ComboBox_Format.ValueMember = "INWI_OPIS"
        Button_Zapisz.Enabled = False
        Button_Wczytaj.Enabled = False
        ' Binding selects the first row, so the index is reset to leave no format chosen until the
        ' user picks one.
        ComboBox_Format.SelectedIndex = -1
        TextBox_Opis.Text = ""
        _load = False
    End Sub

    Public Sub New()
        MyBase.New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        JK_Status_Bar.Visible = True
        ' Only TSL_Status stays visible on the status bar, and the save loop writes its progress
        ' text there.
        TSB_Autor.Visible = False
        TSMI_WWW.Visible = False
        TSMI_Poczta.Visible = False
        TSL_Status.Visible = True
        TSL_Status.text = ""
    End Sub

    Private Sub Button_Zapisz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Zapisz.Click
        ' The form is never re-enabled because it closes once the save finishes.
        Me.Enabled = False
        If _Lista_Inw_Status = "Nowa (nie rozpoczęta)" Then
            ' Any result other than OK deletes the existing INWM rows for this list code, so the
            ' inserts replace them; OK keeps them and the rows are appended.
            If JK_Biblioteka_3_5.Form_Komunikat_Module.Komunikat("Czerwone", "ICO_Pytanie", "Uwaga", "Jaki typ działania wykonać?", "Dopisać pozycje do istniejących", "", "Zastąpić dane", "", True) <> DialogResult.OK Then
                Call JK_Biblioteka_3_5.Module_JK_Tabele.Tabela_WykonajPolecenie("delete from INWM where INWM_INW_Kod =" & _Lista_Inw_KOD, False)
            End If
        End If
        ' Stores the chosen format name under the "Rodzaj danych MASTER" key before any rows are
        ' inserted.
        Call Zapisz_INWC("Rodzaj danych MASTER", ComboBox_Format.Text.Trim)

        _status.Label.Text = "Zapis danych do bazy..."
        JK_Biblioteka_3_5.module_jk_progres.JK_Progres_Pokaz_Center_Form(Me, _status)
        ' Lets the progress form paint before the long loop.
        System.Windows.Forms.Application.DoEvents()
        Dim i As Integer = 0
        Dim J As Integer = 0
        Dim JJ As Integer = _TAB.Rows.Count
        ' True only when the registry value, trimmed and upper-cased, is exactly "TAK".
        Dim CENA_BEZ_EAN As Boolean = (JK_Biblioteka_3_5.JK_Rejestry.Rejestr_Odczytaj("bez_2_ean <Tak/Nie>").ToString.Trim.ToUpper = "TAK")
        Dim WARTOSC As String = ""
        TSL_Status.Text = "Zapisuję towary do bazy..."
        Dim ILOSC As String = ""
        For Each ROW As DataRow In _TAB.Rows
            i += 1
            J += 1
            ' J refreshes the label every 52 rows: J reaches 52 on row 52, the label shows "52 z
            ' JJ", J resets, and the next refresh comes on row 104.
            If J > 51 Then
                _status.Label.Text = "Zapisuję towar (" & i & " z " & JJ & ")"
                My.Application.DoEvents()
                J = 0
            End If
            ILOSC = ROW.Item("INWM_Ilosc").ToString.Replace(",", ".")
            If CENA_BEZ_EAN Then
                ' With the flag on, an empty or "-" KOD1 falls back to INWM__ID_TOWARU; quotes are
                ' doubled in text fields, numbers go through Liczba with commas turned into dots
                ' ("12,5" becomes "12.5"), and the literal 0 fills INWM_Archiwalny.
                WARTOSC = "" & _Lista_Inw_KOD & ",'" &
                                    IIf(ROW.Item("INWM_KOD1").ToString.Trim = "" Or ROW.Item("INWM_KOD1").ToString.Trim = "-", ROW.Item("INWM__ID_TOWARU"), ROW.Item("INWM_KOD1")).ToString.Replace("'", "''") & "','" &
                                    ROW.Item("INWM_KOD2").ToString.Replace("'", "''") & "','" &
                                    ROW.Item("INWM_Nazwa").ToString.Replace("'", "''") & "'," &
                                    Liczba(ROW.Item("INWM_Ilosc").ToString.Replace(",", ".")) & "," &
                                    Liczba(ROW.Item("INWM_Cena").ToString.Replace(",", ".")) & ",0," &
                                    Liczba(ROW.Item("INWM__ID").ToString) & ",N'" &
                                    ROW.Item("INWM__ID_TOWARU").ToString.Replace("'", "''") & "','" &
                                    ROW.Item("INWM_DATA").ToString.Replace("'", "''") & "','" &
                                    ROW.Item("INWM_DATWZ").ToString.Replace("'", "''") & "'," &
                                    Liczba(ROW.Item("INWM__ID_TOWARU_wynik").ToString) & "," &
                                    Liczba(ROW.Item("INWM_Ilosc_OPK").ToString.Replace(",", ".")) & ",'" &
                                    ROW.Item("INWM_P1").ToString.Replace("'", "''") & "'"
            Else
                ' Without the flag, the fallback chain is KOD1, then KOD2, then INWM__ID_TOWARU;
                ' for example, KOD1 "-" and KOD2 "" store the product ID.
                WARTOSC = "" & _Lista_Inw_KOD & ",'" &
                                    IIf(ROW.Item("INWM_KOD1").ToString.Trim = "" Or ROW.Item("INWM_KOD1").ToString.Trim = "-", IIf(ROW.Item("INWM_KOD2").ToString.Trim = "" Or ROW.Item("INWM_KOD2").ToString.Trim = "-", ROW.Item("INWM__ID_TOWARU"), ROW.Item("INWM_KOD2")), ROW.Item("INWM_KOD1")).ToString.Replace("'", "''") & "','" &
                                    ROW.Item("INWM_KOD2").ToString.Replace("'", "''") & "','" &
                                    ROW.Item("INWM_Nazwa").ToString.Replace("'", "''") & "'," &
                                    Liczba(ROW.Item("INWM_Ilosc").ToString.Replace(",", ".")) & "," &
                                    Liczba(ROW.Item("INWM_Cena").ToString.Replace(",", ".")) & ",0," &
                                    Liczba(ROW.Item("INWM__ID").ToString) & ",N'" &
                                    ROW.Item("INWM__ID_TOWARU").ToString.Replace("'", "''") & "','" &
                                    ROW.Item("INWM_DATA").ToString.Replace("'", "''") & "','" &
                                    ROW.Item("INWM_DATWZ").ToString.Replace("'", "''") & "'," &
                                    Liczba(ROW.Item("INWM__ID_TOWARU_wynik").ToString) & "," &
                                    Liczba(ROW.Item("INWM_Ilosc_OPK").ToString.Replace(",", ".")) & ",'" &
                                    ROW.Item("INWM_P1").ToString.Replace("'", "''") & "'"
            End If
            ' The 14 column names must stay in the same order as the 14 values built in WARTOSC.
            Call JK_Biblioteka_3_5.Module_JK_Tabele.Tabela_Insert("INWM", "INWM_INW_Kod, INWM_KOD1, INWM_KOD2, INWM_Nazwa, INWM_Ilosc, INWM_Cena, INWM_Archiwalny, INWM__ID, INWM__ID_TOWARU, INWM_DATA , INWM_DATWZ, INWM__ID_TOWARU_wynik, INWM_Ilosc_OPK , INWM_P1", WARTOSC, "INWM_ID", "INWM_ID", False)
        Next
        Call JK_Biblioteka_3_5.module_jk_progres.JK_Progres_Ukryj(_status)
        ' Only a completed save returns OK; Button_Zamknij closes without setting a result.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the text unchanged if it parses as an invariant-culture decimal with Float style, so
    ''' "12.5" and "1e3" pass; anything else, such as "" or "1,5", becomes the SQL literal NULL.
    ''' </summary>
    Private Function Liczba(ByVal s As String) As String
        Dim d As Decimal
        If Decimal.TryParse(s, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, d) Then
            Return s
        End If
        Return "NULL"
    End Function

    Private Sub Button_Zamknij_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Zamknij.Click
        Me.Close()
    End Sub

    Private Sub Button_Wczytaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Wczytaj.Click
        Call Module_Wczytywanie.Button_Wczytaj_Click_Wykonaj(Me)
    End Sub

    Private Sub ComboBox_Format_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Format.SelectedIndexChanged
        If _load Then Exit Sub
        TextBox_Opis.Text = ComboBox_Format.SelectedValue
        Button_Wczytaj.Enabled = True
    End Sub
End Class
