' Adds or edits a person record (INWO table) for the inventory identified by _Lista_Inw_KOD. Load
' fills the collector and zone combo boxes from non-archived rows, clears the fields and, when
' editing, fills them from the row for _Lista_Osob_ID. The _load flag keeps the change handlers
' quiet during that fill, so Save stays disabled until the user changes something. Saving an edit
' archives the old row and inserts a replacement, then closes with OK.
Imports JK_Biblioteka_3_5.Module_JK_Tabele
Public Class Form_Osoby

    ''' <summary>
    ''' The caller sets this to False before showing the form to edit the row given by
    ''' _Lista_Osob_ID; Load and Save both read it.
    ''' </summary>
    Public _czy_Nowa_Osoba As Boolean = True
    ''' <summary>
    ''' While True, the four change handlers exit early, so programmatic filling does not enable
    ''' Save.
    ''' </summary>
    Public _load As Boolean = True


    Private Sub Form_Osoby_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Only non-archived collectors of the current inventory are listed, ordered by number.
        ComboBox_Kolektor.DataSource = Tabela_Select("INWK_ID, INWK_Numer", "INWK", "INWK_Archiwalny=0 and INWK_INW_Kod = " & _Lista_Inw_KOD & "", "INWK_Numer", False)
        ComboBox_Kolektor.DisplayMember = "INWK_Numer"

        ComboBox_Strefa.DataSource = Tabela_Select("INWS_ID, INWS_KodStrefy ", "INWS", "INWS_Archiwalny=0 and INWS_INW_Kod = " & _Lista_Inw_KOD & "", "INWS_KodStrefy", False)
        ComboBox_Strefa.DisplayMember = "INWS_KodStrefy"

        'Czyszczenie 
        TextBox_Nazwisko.Text = ""
        TextBox_Dokument.Text = ""
        ' Index -1 leaves both combos with no selection, so a new person starts blank.
        ComboBox_Kolektor.SelectedIndex = -1
        ComboBox_Strefa.SelectedIndex = -1

        _load = True
        Button_Zapisz.Enabled = False

        If _czy_Nowa_Osoba = False Then
            Dim _Dane As System.Data.DataTable = Tabela_Select(" INWO_Nazwisko, INWO_NrDok, INWO_Strefa, INWO_Kolektor", "INWO", "INWO_ID = " & _Lista_Osob_ID & " and INWO_Archiwalny=0", "", False)

            If _Dane.Rows.Count > 0 Then
                TextBox_Nazwisko.Text = CStr(_Dane.Rows(0)("INWO_Nazwisko"))
                TextBox_Dokument.Text = CStr(_Dane.Rows(0)("INWO_NrDok"))
                ' The person row stores collector and zone as text, so the combos are set through
                ' Text rather than by ID.
                ComboBox_Kolektor.Text = CStr(_Dane.Rows(0)("INWO_Kolektor"))
                ComboBox_Strefa.Text = CStr(_Dane.Rows(0)("INWO_Strefa"))
            End If
        End If

        ' From here on, any edit in the four controls enables Save.
        _load = False

    End Sub

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        JK_Status_Bar.Visible = True
        TSB_Autor.Visible = False
        TSMI_WWW.Visible = False
        TSMI_Poczta.Visible = False
        TSL_Status.Visible = True
        TSL_Status.Text = ""

    End Sub

    Private Sub Button_Zapisz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Zapisz.Click

        If _czy_Nowa_Osoba = False Then
            ' An edit does not update in place: the old row is marked archived and the insert
            ' below writes a fresh one.
            If _Lista_Osob_ID > 0 Then
                Tabela_WykonajPolecenie("Update INWO set INWO_Archiwalny =1 WHERE INWO_ID = " & _Lista_Osob_ID, False)
            End If
        End If
        ' Apostrophes are doubled so typed text stays inside the SQL string literals.
        Tabela_Insert("INWO", " INWO_INW_Kod, INWO_Nazwisko, INWO_NrDok, INWO_Strefa, INWO_Kolektor, INWO_Archiwalny", "" & _Lista_Inw_KOD & _
                      "," & _
                      "'" & Replace(TextBox_Nazwisko.Text, "'", "''") & "','" & Replace(TextBox_Dokument.Text, "'", "''") & "','" & Replace(ComboBox_Strefa.Text, "'", "''") & "','" & Replace(ComboBox_Kolektor.Text, "'", "''") & "',0" & _
                      "", "INWO_ID", "INWO_ID", False)
        ' OK tells the caller that a row was written.
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub Button_Zamknij_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Zamknij.Click
        Me.Close()
    End Sub

    Private Sub TextBox_Nazwisko_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Nazwisko.TextChanged
        If _load = True Then Exit Sub
        Button_Zapisz.Enabled = True
    End Sub

    Private Sub TextBox_Dokument_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Dokument.TextChanged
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
End Class
