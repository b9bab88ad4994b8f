Imports JK_Biblioteka_3_5.Module_JK_Tabele

Public Class Form_Kolektory
    ''' <summary>
    ''' When False, Load fills the boxes from the row with ID _Lista_Kolektorow_ID, and saving
    ''' archives that row before inserting the new one.
    ''' </summary>
    Public _czy_Nowy_Kolektor As Boolean = True
    Public _load As Boolean = True


    Private Sub Form_Kolektory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        TextBox_Numer.Text = ""
        TextBox_Opis.Text = ""
        ' TextChanged also fires when code assigns Text, so this flag keeps the filling below from
        ' enabling Save.
        _load = True
        Button_Zapisz.Enabled = False

        Dim Dt As DataTable
        If _czy_Nowy_Kolektor = False Then
            ' Reads the number and description of the row whose INWK_ID matches; if no row is
            ' found, both boxes stay empty.
            Dt = Tabela_Select("INWK_Numer, INWK_Opis", "INWK", "INWK_ID = " & _Lista_Kolektorow_ID & "", "", False)
            If Dt.Rows.Count > 0 Then
                TextBox_Numer.Text = Dt.Rows(0)("INWK_Numer")
                TextBox_Opis.Text = Dt.Rows(0)("INWK_Opis")
            End If
        End If

        _load = False
    End Sub

    Public Sub New()
        InitializeComponent()
        JK_Status_Bar.Visible = True
        TSB_Autor.Visible = False
        TSMI_WWW.Visible = False
        TSMI_Poczta.Visible = False
        TSL_Status.Visible = True
        TSL_Status.Text = ""
    End Sub

    Private Sub Button_Zapisz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Zapisz.Click
        ' An edit never updates the row in place: the old row is marked archived (INWK_Archiwalny
        ' = 1), and a fresh non-archived row is inserted, so the record gets a new INWK_ID.
        If _czy_Nowy_Kolektor = False Then
            If _Lista_Kolektorow_ID > 0 Then _
            Call Tabela_WykonajPolecenie("Update INWK set INWK_Archiwalny =1 WHERE INWK_ID = " & _Lista_Kolektorow_ID, False)
        End If

        ' Single quotes are doubled so the text stays inside the SQL literal, e.g. a'b becomes
        ' a''b.
        Call Tabela_Insert("INWK", " INWK_INW_Kod, INWK_Numer, INWK_Opis, INWK_Archiwalny", _
        "" & _Lista_Inw_KOD & ",'" + Replace(TextBox_Numer.Text, "'", "''") & "','" + Replace(TextBox_Opis.Text, "'", "''") & "',0", _
        "INWK_ID", "INWK_ID", False)

        ' OK tells the caller a save happened; Zamknij closes without setting it.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button_Zamknij_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Zamknij.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Save is enabled only by edits made after Load finishes.
    ''' </summary>
    Private Sub TextBox_Numer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Numer.TextChanged
        If _load = True Then
        Else
            Button_Zapisz.Enabled = True
        End If
    End Sub


    Private Sub TextBox_Opis_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Opis.TextChanged
        If _load = True Then
        Else
            Button_Zapisz.Enabled = True
        End If
    End Sub
End Class
