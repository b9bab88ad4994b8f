' A dialog for adding or editing one inventory entry: a scanned code, quantity, price, and a zone,
' collector and person chosen from lists for the current inventory. On load it fills the three
' combo boxes from non-archived rows of the current inventory. It then either reads an existing
' entry or restores the combo texts kept from the previous save. Saving archives the edited row,
' if any, and then always inserts a new row, with the name taken from the master list by matching
' the first code and then the second. The _load flag keeps the change handlers from enabling the
' save button while values are set in code.
Imports JK_Biblioteka_3_5

Public Class Form_INWE

    ''' <summary>
    ''' When False, Load reads the row with _Lista_InwE_ID and saving archives that row before
    ''' inserting its replacement, so set it before showing the form.
    ''' </summary>
    Public _czy_Nowa_Pozycja As Boolean = True
    ''' <summary>
    ''' True while fields are filled in code, so the change handlers leave Button_Zapisz disabled.
    ''' </summary>
    Public _load As Boolean = True

    Private Sub Form_INWE_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        TextBox_EAN.Text = ""
        NumericUpDown_Ilosc.Value = 0
        NumericUpDown_Cena.Value = 0

        ' _Lista_Inw_KOD goes into each condition without quotes, so it must hold a numeric value.
        ComboBox_Kolektor.DataSource = Tabela_Select("INWK_Numer", "INWK" _
                                                        , "INWK_INW_Kod = " & _Lista_Inw_KOD & " and INWK_Archiwalny=0", "INWK_Numer", False)
        ComboBox_Kolektor.DisplayMember = "INWK_Numer"

        ComboBox_Strefa.DataSource = Tabela_Select("INWS_KodStrefy ", "INWS" _
                                                        , "INWS_INW_Kod = " & _Lista_Inw_KOD & " and INWS_Archiwalny=0", "INWS_KodStrefy", False)
        ComboBox_Strefa.DisplayMember = "INWS_KodStrefy"

        ComboBox_Osoba.DataSource = Tabela_Select("INWO_Nazwisko", "INWO" _
                                                  , "INWO_INW_Kod = " & _Lista_Inw_KOD & " and INWO_Archiwalny=0", "INWO_Nazwisko", False)
        ComboBox_Osoba.DisplayMember = "INWO_Nazwisko"

        ComboBox_Kolektor.SelectedIndex = -1
        ComboBox_Strefa.SelectedIndex = -1
        ComboBox_Osoba.SelectedIndex = -1

        _load = True
        Button_Zapisz.Enabled = False
        ' Only the first matching row is used; if none is found, the fields stay empty. Setting
        ' Text on a bound combo selects the item with that text when one exists.
        If _czy_Nowa_Pozycja = False Then
            Dim DT As DataTable = Tabela_Select("INWE_KOD1, INWE_Ilosc, INWE_Cena, INWE_Strefa, INWE_Kolektor, INWE_Osoba", "INWE" _
                                                , "INWE_ID = " & _Lista_InwE_ID, "", False)
            If DT.Rows.Count > 0 Then
                TextBox_EAN.Text = DT.Rows(0).Item("INWE_KOD1")
                NumericUpDown_Ilosc.Value = DT.Rows(0).Item("INWE_Ilosc")

                ComboBox_Kolektor.Text = DT.Rows(0).Item("INWE_Kolektor")
                ComboBox_Strefa.Text = DT.Rows(0).Item("INWE_Strefa")
                ComboBox_Osoba.Text = DT.Rows(0).Item("INWE_Osoba")

                NumericUpDown_Cena.Value = DT.Rows(0).Item("INWE_Cena")

            End If
        Else

            ' A new entry reuses the combo texts stored by the last successful save, so
            ' consecutive entries keep the same collector, zone and person.
            ComboBox_Kolektor.Text = ComboBox_Kolektor_Text
            ComboBox_Strefa.Text = ComboBox_Strefa_Text
            ComboBox_Osoba.Text = ComboBox_Osoba_Text
        End If

        ' From here on, any user change enables saving.
        _load = False
    End Sub

    Public Sub New()

        ' Wywołanie wymagane przez projektanta.
        InitializeComponent()

        ' Dodaj wszelkie inicjowanie po wywołaniu metody InitializeComponent().
        JK_Status_Bar.Visible = True
        TSB_Autor.Visible = False
        TSMI_WWW.Visible = False
        TSMI_Poczta.Visible = False
        TSL_Status.Visible = True
        TSL_Status.Text = ""
    End Sub


    Private Sub Button_Zapisz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Zapisz.Click
        If _czy_Nowa_Pozycja = False Then
            ' The old row is marked archived rather than changed, and the insert below becomes its
            ' current version.
            If _Lista_InwE_ID > 0 Then
                Tabela_WykonajPolecenie("Update INWE set INWE_Archiwalny =1 WHERE INWE_ID = " & _Lista_InwE_ID, False)
            End If
        End If

        ' Used as the stored name when the code is found in neither master column.
        Dim Opis As String = "Brak EAN na liście master!"

        ' Binds the main form's master grid if it is unbound, and clears the TOP100 filter with a
        ' refresh so the grid shows the full list.
        If IsNothing(Form1.DGV_Master.DataSource) Then Odswiez_DGV_Master(Form1)
        If Form1.CheckBox_TOP100.Checked = True Then
            Form1.CheckBox_TOP100.Checked = False
            Odswiez_DGV_Master(Form1)
        End If
        Dim PIN_NAZWA, PIN_KOD As String
        PIN_NAZWA = " - "
        PIN_KOD = " - "
        Dim _INWM_ID As Integer = 0
        ' KOD1 is searched first and KOD2 only when KOD1 has no match. A KOD2-only hit stores
        ' "KR_KOD"/"KOD2". A code in neither column keeps " - "/" - ", an INWM_ID of 0 and the
        ' default name.
        Dim TM As DataTable = Tabela_Select("*", "INWM", "(INWM_KOD1 = '" & TextBox_EAN.Text.Trim.Replace("'", "''") & "'  ) and INWM_Archiwalny=0", "", False)
        If TM.Rows.Count = 0 Then
            TM = Tabela_Select("*", "INWM", "(INWM_KOD2 = '" & TextBox_EAN.Text.Trim.Replace("'", "''") & "'  ) and INWM_Archiwalny=0", "", False)
            If TM.Rows.Count > 0 Then
                PIN_NAZWA = "KR_KOD"
                PIN_KOD = "KOD2"
                Opis = TM.Rows(0).Item("INWM_Nazwa")
                _INWM_ID = TM.Rows(0).Item("INWM_ID")
            End If
        Else
            PIN_NAZWA = "EAN"
            PIN_KOD = "KOD1"
            Opis = TM.Rows(0).Item("INWM_Nazwa")
            _INWM_ID = TM.Rows(0).Item("INWM_ID")
        End If

        ' The name is placed inside a quoted SQL literal, so single quotes are doubled here as for
        ' the other text fields.
        Opis = Opis.Replace("'", "''")
        ' Decimal values have commas turned into dots so that SQL accepts them when the culture
        ' formats 2,5 instead of 2.5. INWE_Strefa2 comes from TextBox1, and the timestamp is
        ' written as yyyy-MM-dd HH:mm:ss.
        Tabela_Insert("INWE", "INWE_INW_Kod, INWE_KOD1, INWE_Nazwa, INWE_Ilosc, INWE_Cena, INWE_Strefa, INWE_Strefa2, INWE_Kolektor, INWE_Osoba, INWE_Archiwalny, INWE__INWM_ID,INWE_czas,INWE_kr_kod ,INWE_Skan_Po", "" _
                      & _Lista_Inw_KOD & ",'" & TextBox_EAN.Text.Trim.Replace("'", "''") _
                      & "','" & Opis _
                      & "'," & (NumericUpDown_Ilosc.Value).ToString.Replace(",", ".") _
                      & "," & (NumericUpDown_Cena.Value).ToString.Replace(",", ".") _
                      & ",'" & ComboBox_Strefa.Text.Replace("'", "''") _
                      & "','" & TextBox1.Text.Replace("'", "''") _
                      & "','" & ComboBox_Kolektor.Text.Replace("'", "''") _
                      & "','" & ComboBox_Osoba.Text.Replace("'", "''") _
                      & "',0," & _INWM_ID _
                      & ",'" & Format(Now, "yyyy-MM-dd HH:mm:ss") _
                      & "','" & PIN_NAZWA _
                      & "','" & PIN_KOD _
                      & "'", "INWE_ID", "INWE_ID", False)

        ' Stored for the next new entry's Load.
        ComboBox_Kolektor_Text = ComboBox_Kolektor.Text
        ComboBox_Strefa_Text = ComboBox_Strefa.Text
        ComboBox_Osoba_Text = ComboBox_Osoba.Text
        ' OK tells the caller that a row was written; Button_Zamknij closes without setting a
        ' result.
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Button_Zamknij_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Zamknij.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This and each handler below ignore changes made during Load and otherwise enable saving.
    ''' </summary>
    Private Sub NumericUpDown_Ilosc_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_Ilosc.ValueChanged
        If _load = True Then Exit Sub
        Button_Zapisz.Enabled = True
    End Sub

    Private Sub TextBox_Nazwisko_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If _load = True Then Exit Sub
        Button_Zapisz.Enabled = True
    End Sub

    Private Sub ComboBox_Kolektor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Kolektor.SelectedIndexChanged
        If _load = True Then Exit Sub
        Button_Zapisz.Enabled = True
    End Sub

    Private Sub ComboBox_Strefa_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Strefa.SelectedIndexChanged
        If _load = True Then Exit Sub
        Button_Zapisz.Enabled = True
    End Sub

    Private Sub ComboBox_Osoba_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Osoba.SelectedIndexChanged
        If _load = True Then Exit Sub
        Button_Zapisz.Enabled = True
    End Sub

    Private Sub NumericUpDown_Cena_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_Cena.ValueChanged
        If _load = True Then Exit Sub
        Button_Zapisz.Enabled = True
    End Sub


End Class
