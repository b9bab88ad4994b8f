' Edits one inventory master record of the INWM table. When _czy_Nowy_Master is False, Load reads
' the non-archived row with ID _Lista_Master_ID into the controls and keeps its two hidden ID
' columns. Save always inserts a new row from the control values. When editing, Save then archives
' the old row and moves its INWE rows to the new one. The _load flag keeps the Save button
' disabled until the user changes a value after Load.
Imports JK_Biblioteka_3_5

Public Class Form_Master
    Sub New()

        ' To wywołanie jest wymagane przez projektanta.
        InitializeComponent()

        ' Dodaj inicjowanie wszelkich elementów po wywołaniu elementu InitializeComponent().
        JK_Status_Bar.Visible = True
        TSB_Autor.Visible = False
        TSMI_WWW.Visible = False
        TSMI_Poczta.Visible = False
        TSL_Status.Visible = True
        TSL_Status.Text = ""
    End Sub

    ''' <summary>
    ''' True means a new entry. Set it to False before the form loads to edit the row named by
    ''' _Lista_Master_ID; that also makes Save archive that row.
    ''' </summary>
    Public _czy_Nowy_Master As Boolean = True
    ''' <summary>
    ''' True while Load fills the controls, so the change handlers ignore those changes made in
    ''' code.
    ''' </summary>
    Public _load As Boolean = True

    Private Sub Form_Master_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        TextBox_EAN.Text = ""
        TextBox_EAN_dodatkowe.Text = ""
        TextBox_Nazwa.Text = ""
        NumericUpDown_Ilosc.Value = 0
        NumericUpDown_Cena.Value = 0
        ' Save is disabled again on every load, so only an edit made after loading can enable it.
        _load = True
        Button_Zapisz.Enabled = False


        If _czy_Nowy_Master = False Then

            ' Only the row with this ID that is not archived is read. If none matches, the
            ' controls keep the blank values set above.
            Dim tab_temp As DataTable = Tabela_Select(" INWM_KOD1, INWM_KOD2, INWM_Nazwa, INWM_Ilosc, INWM_Cena, INWM_DATA , INWM_DATWZ ,INWM__ID ,INWM__ID_TOWARU", "INWM", "INWM_ID = " & _Lista_Master_ID & " and INWM_Archiwalny=0", "", False)
            If tab_temp.Rows.Count > 0 Then
                TextBox_EAN.Text = tab_temp.Rows(0)("INWM_KOD1")
                TextBox_EAN_dodatkowe.Text = tab_temp.Rows(0)("INWM_KOD2")
                TextBox_Nazwa.Text = tab_temp.Rows(0)("INWM_Nazwa")
                NumericUpDown_Ilosc.Value = tab_temp.Rows(0)("INWM_Ilosc")
                NumericUpDown_Cena.Value = tab_temp.Rows(0)("INWM_Cena")
                DateTimePicker1.Value = tab_temp.Rows(0)("INWM_DATA")
                DateTimePicker2.Value = tab_temp.Rows(0)("INWM_DATWZ")

                ' These IDs appear in no control. They are kept so Save can copy them unchanged
                ' into the new row.
                pom_INWM__ID = tab_temp.Rows(0)("INWM__ID")
                pom_INWM__ID_TOWARU = tab_temp.Rows(0)("INWM__ID_TOWARU")
            End If
        End If
        _load = False
    End Sub

    ''' <summary>
    ''' Both start at 0. A new entry therefore writes 0 for INWM__ID and N'0' for INWM__ID_TOWARU
    ''' unless Load replaced them.
    ''' </summary>
    Dim pom_INWM__ID As Object = 0
    Dim pom_INWM__ID_TOWARU As Object = 0

    Private Sub Button_Zapisz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Zapisz.Click
        Dim id As Integer

        ' Apostrophes are doubled to keep the SQL string literals intact. A comma decimal
        ' separator is turned into a dot, so 12,500 becomes 12.500. Dates go in as yyyy-MM-dd.
        ' pom_INWM__ID and pom_INWM__ID_TOWARU carry the IDs over from the loaded row; a row
        ' without INWM__ID keeps NULL.
        id = Tabela_Insert("INWM", _
                            " INWM_INW_Kod, INWM_KOD1, INWM_KOD2, INWM_Nazwa, INWM_Ilosc, INWM_Cena, INWM_Archiwalny, INWM_DATA , INWM_DATWZ  ,INWM__ID ,INWM__ID_TOWARU", _
                            "" & _Lista_Inw_KOD & ",'" & TextBox_EAN.Text.Replace("'", "''") & "','" & TextBox_EAN_dodatkowe.Text.Replace("'", "''") & "','" & TextBox_Nazwa.Text.Replace("'", "''") & "'," & NumericUpDown_Ilosc.Value.ToString.Replace(",", ".") & "," & NumericUpDown_Cena.Value.ToString.Replace(",", ".") & ",0,'" & Format(DateTimePicker1.Value, "yyyy-MM-dd") & "','" & Format(DateTimePicker2.Value, "yyyy-MM-dd") & "'," & IIf(IsDBNull(pom_INWM__ID), "NULL", pom_INWM__ID) & ",N'" & pom_INWM__ID_TOWARU.ToString.Replace("'", "''") & "'", "INWM_ID", "INWM_ID", False)

        If _czy_Nowy_Master = False Then
            ' The old row is only flagged as archived, not deleted, once its new row is written.
            ' Load reads only rows with INWM_Archiwalny=0, so from now on the new row is the one
            ' that gets edited.
            If _Lista_Master_ID > 0 Then Tabela_WykonajPolecenie("Update INWM set INWM_Archiwalny =1 WHERE INWM_ID = " & _Lista_Master_ID, False)
            ' INWE rows that pointed at the old master row now point at the new one. For example,
            ' editing row 15 and saving it as row 42 turns INWE__INWM_ID 15 into 42.
            Tabela_WykonajPolecenie("Update INWE set INWE__INWM_ID = " & id & " where INWE__INWM_ID = " & _Lista_Master_ID, False)
        End If
        ' Only a save sets OK. The close button just closes the form, so a caller can tell whether
        ' a save happened.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button_Zamknij_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Zamknij.Click
        Me.Close()
    End Sub

    Private Sub TextBox_EAN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_EAN.TextChanged
        ' Every change handler below follows this pattern. During Load it returns at once;
        ' afterwards any edit enables Save.
        If _load = True Then Return
        Button_Zapisz.Enabled = True
    End Sub

    Private Sub TextBox_EAN_dodatkowe_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_EAN_dodatkowe.TextChanged
        If _load = True Then Return
        Button_Zapisz.Enabled = True
    End Sub

    Private Sub TextBox_Nazwa_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Nazwa.TextChanged
        If _load = True Then Return
        Button_Zapisz.Enabled = True
    End Sub

    Private Sub NumericUpDown_Ilosc_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Ilosc.ValueChanged
        If _load = True Then Return
        Button_Zapisz.Enabled = True
    End Sub

    Private Sub NumericUpDown_Cena_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_Cena.ValueChanged
        If _load = True Then Return
        Button_Zapisz.Enabled = True
    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        If _load = True Then Return
        Button_Zapisz.Enabled = True
    End Sub

    Private Sub DateTimePicker2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker2.ValueChanged
        If _load = True Then Return
        Button_Zapisz.Enabled = True
    End Sub
End Class
