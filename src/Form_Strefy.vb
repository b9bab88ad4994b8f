' Runs the dialog that either creates a run of numbered zones or edits one existing zone for the
' inventory identified by _Lista_Inw_KOD. On load, edit mode reads the active INWS row for
' _Lista_Stref_ID into the text boxes and locks everything but the description. Saving in edit
' mode marks the old row archived and inserts a replacement. Saving in new mode first checks the
' range for overlaps, then inserts one row per number. The _load flag keeps the load-time text
' assignments from enabling the save button.
Imports JK_Biblioteka_3_5

Public Class Form_Strefy
    ''' <summary>
    ''' True means the dialog creates new zones; False means it edits the row given by
    ''' _Lista_Stref_ID. The caller sets it before the form loads.
    ''' </summary>
    Public _czy_Nowa_Strefa As Boolean = True
    Public _load As Boolean = True

    Private Sub Form_Strefy_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        TextBox_Kod.Text = ""
        TextBox_Opis.Text = ""
        ' While _load is True, the TextChanged handlers return early, so filling the boxes here
        ' does not enable saving.
        _load = True
        Button_Zapisz.Enabled = False
        If _czy_Nowa_Strefa = False Then
            TextBox_Kod.Enabled = False
            TextBox_od.Enabled = False
            TextBox_do.Enabled = False
            ' Only a non-archived row is read, so if the zone has been archived the boxes stay
            ' empty.
            Dim tab As DataTable = Tabela_Select(" INWS_KodStrefy, INWS_Opis, INWS_od, INWS_do", "INWS", "INWS_ID = " & _Lista_Stref_ID & " and INWS_Archiwalny=0", "", False)
            If tab.Rows.Count > 0 Then
                TextBox_Kod.Text = tab.Rows(0).Item("INWS_KodStrefy")
                TextBox_Opis.Text = tab.Rows(0).Item("INWS_Opis")
                TextBox_od.Text = tab.Rows(0).Item("INWS_od")
                TextBox_do.Text = tab.Rows(0).Item("INWS_do")
            End If
        Else
            TextBox_Kod.Enabled = False
            TextBox_od.Enabled = True
            TextBox_do.Enabled = True
        End If
        _load = False
    End Sub

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        ' JK_Status_Bar
        JK_Status_Bar.Visible = True
        ' Hides the author button and the web and mail menu items, and leaves the status label
        ' visible and blank.
        TSB_Autor.Visible = False
        TSMI_WWW.Visible = False
        TSMI_Poczta.Visible = False
        TSMI_WWW.Visible = False
        TSL_Status.Visible = True
        TSL_Status.Text = ""
    End Sub

    Private Sub Button_Zapisz_Click(sender As System.Object, e As System.EventArgs) Handles Button_Zapisz.Click
        ' Both bounds must be numeric before any bound is compared or converted with CInt below.
        If Not IsNumeric(TextBox_od.Text) Or Not IsNumeric(TextBox_do.Text) Then
            Komunikat("Czerwone", "ICO_Uwaga", "Błąd", "Podaj numer od i numer do!", "", "ICO_OK", "", "", True)
            Exit Sub
        End If
        If Val(TextBox_od.Text) > Val(TextBox_do.Text) Then
            Komunikat("Czerwone", "ICO_Uwaga", "Błąd", "Numer do nie może być mniejszy niż numer od!", "", "ICO_OK", "", "", True)
            Exit Sub
        End If
        Dim nowy_numer As Integer
        nowy_numer = 1
        If Not _czy_Nowa_Strefa Then
            If _Lista_Stref_ID > 0 Then
                ' An edit never changes the row in place: the old row is archived and a new row is
                ' inserted with the edited values.
                Tabela_WykonajPolecenie("Update INWS set INWS_Archiwalny =1 WHERE INWS_ID = " & _Lista_Stref_ID, False)
                Dim tab As DataTable = Tabela_Select("INWS_Numer", "INWS", "INWS_ID = " & _Lista_Stref_ID, "", False)
                If tab.Rows.Count > 0 Then
                    ' The archived row still exists, so its INWS_Numer is normally found and
                    ' reused, and the replacement keeps the same position.
                    nowy_numer = JK_Null(tab.Rows(0).Item("INWS_Numer"), 0)
                Else
                    ' If the row is not found, the next number after the highest active INWS_Numer
                    ' is used, counted across all inventories.
                    Dim tab2 As DataTable = Tabela_Select("max(INWS_Numer) as INWS_Numer", "INWS", "INWS_Archiwalny=0", "", False)
                    If tab2.Rows.Count > 0 Then
                        nowy_numer = JK_Null(tab2.Rows(0).Item("INWS_Numer"), 0) + 1
                    End If
                End If
                Tabela_Insert("INWS", "INWS_INW_Kod, INWS_Numer, INWS_KodStrefy, INWS_Opis, INWS_Archiwalny ,INWS_od,INWS_do", "" & _Lista_Inw_KOD & "," & nowy_numer & ",'" & Replace(TextBox_Kod.Text, "'", "''") & "','" & Replace(TextBox_Opis.Text, "'", "''") & "',0," & CInt(TextBox_od.Text) & "," & CInt(TextBox_do.Text), "INWS_ID", "INWS_ID", False)
            End If
            ' If _Lista_Stref_ID is not positive, nothing is written, but the dialog still returns
            ' OK.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            ' Zone codes are "S" plus the number padded to five digits, so od=3 and do=5 check
            ' S00003 through S00005. Any active code in that range for this inventory blocks the
            ' save.
            Dim tab As DataTable = Tabela_Select("INWS_ID", "INWS", "(INWS_KodStrefy >= N'S" & Format(CInt(TextBox_od.Text), "00000") & "') AND (INWS_KodStrefy <= N'S" & Format(CInt(TextBox_do.Text), "00000") & "') AND (INWS_INW_Kod = " & _Lista_Inw_KOD & ") AND (NOT (INWS_Archiwalny = 1))", "", False)
            If tab.Rows.Count > 0 Then
                Komunikat("Czerwone", "ICO_Uwaga", "Błąd", "Numery zawierają się w innej strefie!", "", "ICO_OK", "", "", True)
                Exit Sub
            End If
            Dim tab2 As DataTable = Tabela_Select("max(INWS_Numer) as INWS_Numer", "INWS", "INWS_Archiwalny=0", "", False)
            If tab2.Rows.Count > 0 Then
                nowy_numer = JK_Null(tab2.Rows(0).Item("INWS_Numer"), 0) + 1
            End If
            ' With a current maximum of 7, the range 3 to 5 inserts S00003 as number 8, S00004 as
            ' 9 and S00005 as 10. Every row also stores the full od and do range.
            For i As Integer = CInt(TextBox_od.Text) To CInt(TextBox_do.Text)
                Tabela_Insert("INWS", "INWS_INW_Kod, INWS_Numer, INWS_KodStrefy, INWS_Opis, INWS_Archiwalny ,INWS_od,INWS_do", "" & _Lista_Inw_KOD & "," & nowy_numer & ",'S" & Format(i, "00000") & "','" & Replace(TextBox_Opis.Text, "'", "''") & "',0," & CInt(TextBox_od.Text) & "," & CInt(TextBox_do.Text), "INWS_ID", "INWS_ID", False)
                nowy_numer += 1
            Next
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
        Me.Close()
    End Sub

    Private Sub Button_Zamknij_Click(sender As System.Object, e As System.EventArgs) Handles Button_Zamknij.Click
        Me.Close()
    End Sub

    Private Sub TextBox_Kod_TextChanged(sender As Object, e As System.EventArgs) Handles TextBox_Kod.TextChanged
        ' Saving becomes possible only after the user edits the code or description once loading
        ' has finished.
        If _load Then Exit Sub
        Button_Zapisz.Enabled = True
    End Sub

    Private Sub TextBox_Opis_TextChanged(sender As Object, e As System.EventArgs) Handles TextBox_Opis.TextChanged
        If _load Then Exit Sub
        Button_Zapisz.Enabled = True
    End Sub

    Private Sub TextBox_od_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_od.KeyPress
        JK_Czy_Int(e)
    End Sub

    Private Sub TextBox_do_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_do.KeyPress
        JK_Czy_Int(e)
    End Sub
End Class
