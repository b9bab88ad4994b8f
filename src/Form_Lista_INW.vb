' Creates or edits an inventory record in table INW through a dialog. The caller sets
' _czy_Nowa_Inw, _Firma and _Inw_ID before the form loads. Load fills the firm list and status
' choices, and for an existing record it also loads the stored fields. The _load flag keeps the
' change handlers quiet while controls are filled, so Zapisz turns on only after a user edit.
' Saving either marks the record cancelled, or archives the old row and inserts a new live row
' under the same code, then returns OK.
Imports JK_Biblioteka_3_5

Public Class Form_Lista_INW
    ''' <summary>
    ''' True means create mode. Load reads these fields, so they must be set before the form is
    ''' shown.
    ''' </summary>
    Public _czy_Nowa_Inw As Boolean = True
    ''' <summary>
    ''' Stays true while Load fills the controls, and every change handler checks it.
    ''' </summary>
    Public _load As Boolean = True
    Public _Firma As String = ""
    ''' <summary>
    ''' Holds -1 for a new record. Save updates existing rows only when this is greater than zero.
    ''' </summary>
    Public _Inw_ID As Integer = -1

    Private Sub Form_Lista_INW_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Lists only non-archived rows. Each item shows the firm plus its trimmed address parts,
        ' and its value is INW_ID.
        ComboBox_Firma.DataSource = Tabela_Select("INW_ID, RTRIM(INW_Firma) + ' (' + RTRIM(INW_Adres) + ' ' + RTRIM(INW_Adres1) + ' ' + RTRIM(INW_Adres2) + ' ' + RTRIM(INW_Adres3) + ')' AS INW_Firma", "INW", "(NOT (INW_Archiwalny = 1))", "INW_Firma", False)
        ComboBox_Firma.DisplayMember = "Inw_Firma"
        ComboBox_Firma.ValueMember = "Inw_Id"
        If _czy_Nowa_Inw Then
            ComboBox_Firma.SelectedIndex = -1
        Else
            ComboBox_Firma.Text = _Firma
        End If

        _load = True
        ' A new record can only start as "Nowa". An existing one gets every status, but its firm
        ' and start date are locked.
        ComboBox_Status.Items.Clear()
        ComboBox_Status.Items.Add("Nowa (nie rozpoczęta)")
        If _czy_Nowa_Inw = False Then
            ComboBox_Status.Items.Add("W toku")
            ComboBox_Status.Items.Add("Anulowana")
            ComboBox_Status.Items.Add("Zakończona")
            ComboBox_Status.Items.Add("Zamknięta")
            ComboBox_Firma.Enabled = False
            DateTimePicker_Rozpoczecia.Enabled = False
            ComboBox_Status.Enabled = True
            DateTimePicker_Zakonczenie.Enabled = True
        Else
            ComboBox_Firma.Enabled = True
            DateTimePicker_Rozpoczecia.Enabled = True
            ComboBox_Status.Enabled = False
            DateTimePicker_Zakonczenie.Enabled = False
        End If


        ' Clears every field. For a new record these cleared values stay as the defaults.
        ComboBox_Firma.Text = ""
        TextBox_Adres.Text = ""
        TextBox_Adres1.Text = ""
        TextBox_Adres2.Text = ""
        TextBox_Adres3.Text = ""
        DateTimePicker_Rozpoczecia.Value = Now
        ComboBox_Status.Text = "Nowa (nie rozpoczęta)"
        DateTimePicker_Zakonczenie.Value = Now
        Button_Zapisz.Enabled = False

        If _czy_Nowa_Inw = False Then
            Dim Tabela As DataTable

            ' Archived rows are excluded, so an id that is archived or unknown returns no row and
            ' leaves the fields cleared.
            Tabela = Tabela_Select("INW_ID, INW_Firma, INW_Adres, INW_Adres1, INW_Adres2, INW_Adres3, INW_DataRozp, INW_STATUS, INW_DataZak", "INW", "INW_ID = " & _Inw_ID & " and INW_Archiwalny=0", "INW_Firma", False)

            If Tabela.Rows.Count > 0 Then
                ComboBox_Firma.Text = _Firma
                TextBox_Adres.Text = Tabela.Rows(0).Item("INW_Adres")
                TextBox_Adres1.Text = Tabela.Rows(0).Item("INW_Adres1")
                TextBox_Adres2.Text = Tabela.Rows(0).Item("INW_Adres2")
                TextBox_Adres3.Text = Tabela.Rows(0).Item("INW_Adres3")
                DateTimePicker_Rozpoczecia.Value = Tabela.Rows(0).Item("INW_DataRozp")
                ComboBox_Status.Text = Tabela.Rows(0).Item("INW_STATUS")

                ' Removes each status listed before the stored one, restarting at index 0 after
                ' every removal. The stored status and the ones after it remain. For example,
                ' stored "Anulowana" removes "Nowa" and "W toku", leaving Anulowana, Zakończona
                ' and Zamknięta.
                Dim i As Integer
                i = -1
                While True
                    i = i + 1
                    If ComboBox_Status.Items(i).ToString <> Tabela.Rows(0).Item("INW_STATUS") Then
                        ComboBox_Status.Items.RemoveAt(i)
                        i = -1
                    Else
                        Exit While
                    End If
                End While


                DateTimePicker_Zakonczenie.Value = Tabela.Rows(0).Item("INW_DataZak")

            End If
        End If


        ' From here on, user edits enable Zapisz.
        _load = False


    End Sub
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        JK_Status_Bar.Visible = True
        TSB_Autor.Visible = False
        TSMI_WWW.Visible = False
        TSMI_Poczta.Visible = False
        TSL_Status.Visible = True
        TSL_Status.Text = ""

    End Sub

    ''' <summary>
    ''' These handlers ignore the events raised while Load fills the controls.
    ''' </summary>
    Private Sub ComboBox_Firma_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Firma.SelectedIndexChanged
        If _load = False Then
            Button_Zapisz.Enabled = True
        End If
    End Sub

    Private Sub ComboBox_Status_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Status.SelectedIndexChanged
        If _load = False Then
            Button_Zapisz.Enabled = True
        End If
    End Sub

    Private Sub TextBox_Adres_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Adres.TextChanged
        If _load = False Then
            Button_Zapisz.Enabled = True
        End If
    End Sub

    Private Sub DateTimePicker_Rozpoczecia_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker_Rozpoczecia.ValueChanged
        If _load = False Then
            Button_Zapisz.Enabled = True
        End If
    End Sub

    Private Sub DateTimePicker_Zakonczenie_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker_Zakonczenie.ValueChanged
        If _load = False Then
            Button_Zapisz.Enabled = True
        End If
    End Sub

    Private Sub Button_Zapisz_Click(sender As Object, e As EventArgs) Handles Button_Zapisz.Click
        Dim Numer_Inwentaryzacji As String
        Dim Tabela_Kod As DataTable
        ' Cancelling archives the row and writes no new row. For a new record nothing is written,
        ' yet OK is still returned.
        If ComboBox_Status.Text = "Anulowana" Then
            If _Inw_ID > 0 Then Tabela_WykonajPolecenie("Update INW set INW_Archiwalny =1 , INW_STATUS='Anulowana' WHERE INW_ID = " & _Inw_ID, False)
        Else
            Numer_Inwentaryzacji = 1
            ' The old version is archived before the new one is inserted, so only the inserted row
            ' stays live.
            If _Inw_ID > 0 Then Tabela_WykonajPolecenie("Update INW set INW_Archiwalny =1 WHERE INW_ID = " & _Inw_ID, False)
            Dim Tabela As DataTable
            ' Editing reuses the record's existing INW_Kod, so every version shares one code. No
            ' row matches -1, so a new record falls through to max+1. For example, a highest code
            ' of 7 gives 8.
            Tabela_Kod = Tabela_Select("INW_Kod", "INW", "INW_ID = " & _Inw_ID, "", False)
            If Tabela_Kod.Rows.Count > 0 Then
                Numer_Inwentaryzacji = Tabela_Kod.Rows(0).Item("INW_Kod")
            Else
                Tabela = Tabela_Select("max(INW_Kod) as INW_Kod", "INW", "", "", False)
                If Tabela.Rows.Count > 0 Then
                    Numer_Inwentaryzacji = JK_Null(Tabela.Rows(0).Item("INW_Kod"), 0) + 1
                Else
                    Numer_Inwentaryzacji = 1
                End If
            End If

            ' A firm picked from the list is shown with its address, and only its name is saved.
            Dim Firma As String = ComboBox_Firma.Text
            ' Text typed by hand, which differs from the selected item, is saved as entered.
            If ComboBox_Firma.SelectedIndex >= 0 AndAlso Firma = ComboBox_Firma.GetItemText(ComboBox_Firma.SelectedItem) Then Firma = Tabela_Select("RTRIM(INW_Firma) AS INW_Firma", "INW", "INW_ID = " & ComboBox_Firma.SelectedValue, "", False).Rows(0).Item("INW_Firma")
            ' Single quotes in text are doubled and dates are written as yyyy-MM-dd.
            ' INW_Archiwalny 0 makes this the live row.
            Tabela_Insert("INW", "INW_Kod, INW_Firma, INW_Adres,INW_Adres1,INW_Adres2,INW_Adres3, INW_DataRozp, INW_STATUS, INW_DataZak, INW_Archiwalny", "" & Numer_Inwentaryzacji & ",'" & Replace(Firma, "'", "''") & "','" & Replace(TextBox_Adres.Text, "'", "''") & "','" & Replace(TextBox_Adres1.Text, "'", "''") & "','" & Replace(TextBox_Adres2.Text, "'", "''") & "','" & Replace(TextBox_Adres3.Text, "'", "''") & "','" & Format(DateTimePicker_Rozpoczecia.Value, "yyyy-MM-dd") & "','" & ComboBox_Status.Text & "','" & Format(DateTimePicker_Zakonczenie.Value, "yyyy-MM-dd") & "', 0", "INW_ID", "INW_ID", False)
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    ''' <summary>
    ''' Closes without setting DialogResult, so unsaved edits are discarded.
    ''' </summary>
    Private Sub Button_Zamknij_Click(sender As Object, e As EventArgs) Handles Button_Zamknij.Click
        Me.Close()
    End Sub
End Class
