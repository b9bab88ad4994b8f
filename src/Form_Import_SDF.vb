' Imports scanned rows from a chosen SQL Server Compact (.sdf) file into the INWE table of the
' current inventory. On load, two combo boxes are filled with the active collectors and persons
' for _Lista_Inw_KOD, and the load button turns on only when both have text. Clicking it opens the
' file and reads the kliki rows not yet marked as sent. Each row is inserted into INWE, with its
' name and price looked up in INWM, and then flagged k_wys=1 in the file. Whatever the outcome,
' the form closes and a message reports the result.
Imports JK_Biblioteka_3_5
Imports System.Data.SqlServerCe
Imports System.Globalization

Public Class Form_Import_SDF
    ''' <summary>
    ''' Holds the kliki rows read from the open SDF connection during one import.
    ''' </summary>
    Private pom_kliki As DataTable

    Private Sub Form_Import_SDF_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' _Lista_Inw_KOD goes into the filter without quotes, and archived collectors are
        ' excluded.
        ComboBox_Kolektor.DataSource = Tabela_Select("INWK_Numer", "INWK", "INWK_INW_Kod = " & _Lista_Inw_KOD & " and INWK_Archiwalny=0", "INWK_Numer", False)
        ComboBox_Kolektor.DisplayMember = "INWK_Numer"
        ' Index -1 leaves nothing selected, so the load button stays disabled until the user picks
        ' a value.
        ComboBox_Kolektor.SelectedIndex = -1


        ComboBox_Osoba.DataSource = Tabela_Select("INWO_Nazwisko", "INWO", "INWO_INW_Kod = " & _Lista_Inw_KOD & " and INWO_Archiwalny=0", "INWO_Nazwisko", False)
        ComboBox_Osoba.DisplayMember = "INWO_Nazwisko"
        ComboBox_Osoba.SelectedIndex = -1


        ' Both SelectedIndexChanged handlers re-enable this once both combo boxes have text.
        Button_Wczytaj.Enabled = False
    End Sub

    ''' <summary>
    ''' Sets up the status bar: the author, web and mail items are hidden, and an empty status label
    ''' is shown.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        JK_Status_Bar.Visible = True
        TSB_Autor.Visible = False
        TSMI_WWW.Visible = False
        TSMI_Poczta.Visible = False
        TSL_Status.Visible = True
        TSL_Status.Text = ""

    End Sub

    Private Sub Button_Zamknij_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Zamknij.Click
        Me.Close()
    End Sub

    Private Sub Button_Wczytaj_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Wczytaj.Click

        _status.Label.Text = "Wczytywanie danych z pliku SDF..."
        OpenFileDialog1.Filter = "SDF|*.sdf"
        OpenFileDialog1.FileName = "*.sdf"
        Try

            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' FileName starts as the pattern "*.sdf". If it comes back unchanged, no real file
                ' was chosen and nothing happens.
                If OpenFileDialog1.FileName <> "*.sdf" Then
                    JK_Progres_Pokaz_Center_Form(Me, _status)
                    ' Lets the progress indicator paint before the long, blocking import starts.
                    Application.DoEvents()

                    Dim con As New SqlCeConnection("Data Source=" & OpenFileDialog1.FileName)
                    con.Open()

                    Dim cmd_update As SqlCeCommand = con.CreateCommand()

                    Dim blad As Boolean = False
                    ' In SQL, NULL<>1 is not true, so the explicit IS NULL is needed to include
                    ' rows that were never flagged. Rows flagged by an earlier import are skipped,
                    ' which keeps a re-read of the same file from inserting them again.
                    pom_kliki = Tabela_Select_Local("*", "kliki", "k_wys<>1 or (k_wys IS NULL)", "", con)
                    ' Tabela_Select_Local returns an empty table on any error, so a missing kliki
                    ' table lands in the "no data" branch.
                    If pom_kliki.Rows.Count > 0 Then
                        Try
                            Dim dr As DataRow
                            For Each dr In pom_kliki.Rows
                                ' The returned value is placed into the SQL text as a column name,
                                ' which is why Nazwa_Kolumny_Skanu restricts it. Its exception
                                ' ends the loop through the catch below.
                                Dim skan_po As String = Nazwa_Kolumny_Skanu(dr)
                                ' Replacing the comma with a dot makes both "2,5" and "2.5" parse
                                ' as 2.5 under the invariant culture.
                                Dim ile As Decimal = Decimal.Parse(dr("k_ile").ToString.Trim.Replace(",", "."), NumberStyles.Float, CultureInfo.InvariantCulture)
                                'Nazwa = f1
                                Dim F1 As String = " isnull( (select top (1) INWM_Nazwa from INWM where (INWM_Archiwalny <> 1) and (INWM_" & skan_po _
                                       & " = '" & dr("k_" & skan_po).ToString.Trim.Replace("'", "''") & "')) , 'Brak na liście master!' ) "
                                'Cena = f2
                                Dim F2 As String = " isnull( (select top (1) INWM_Cena from INWM where (INWM_Archiwalny <> 1) and (INWM_" & skan_po _
                                       & " = '" & dr("k_" & skan_po).ToString.Trim.Replace("'", "''") & "')) , 0 ) "

                                ' The column order here must match the value order built in co.
                                Dim cel As String = "INWE_INW_Kod, " & _
                                  "                 INWE_KOD1, " & _
                                  "                 INWE_Nazwa, " & _
                                  "                 INWE_Ilosc, " & _
                                  "                 INWE_Cena, " & _
                                  "                 INWE_Strefa, " & _
                                  "                 INWE_Strefa2, " & _
                                  "                 INWE_Kolektor, " & _
                                  "                 INWE_Osoba, " & _
                                  "                 INWE_Archiwalny, " & _
                                  "                 INWE__INWM_ID, " & _
                                  "                 INWE_czas, " & _
                                  "                 INWE_kr_kod, " & _
                                  "                 INWE_KOD2, " & _
                                  "                 INWE_Skan_Po"
                                ' F1 and F2 are subqueries placed among the values, so the target
                                ' database resolves name and price at insert time. If no active
                                ' INWM row matches, they fall back to 'Brak na liście master!' and
                                ' 0. dr(4) is read by position from SELECT *, converted with
                                ' CDate, and reformatted. k_skan_po fills both INWE_kr_kod and
                                ' INWE_Skan_Po, and INWE__INWM_ID is 0.
                                Dim co As String = _Lista_Inw_KOD & ",'" & dr("k_kod1").ToString.Trim.Replace("'", "''") & "'," & _
                                                   F1 & "," & _
                                                   ile.ToString(CultureInfo.InvariantCulture) & "," & _
                                                   F2 & ",'" & _
                                                   dr("k_strefa").ToString.Trim.Replace("'", "''") & "','" & _
                                                   dr("k_strefa2").ToString.Trim.Replace("'", "''") & "','" & _
                                                   ComboBox_Kolektor.Text.Trim.Replace("'", "''") & "','" & _
                                                   ComboBox_Osoba.Text.Trim.Replace("'", "''") & "',0,               " & _
                                                   0 & "     ,'" & _
                                                   Format(CDate(dr(4).ToString.Trim), "yyyy-MM-dd HH:mm:ss") & "','" & _
                                                   dr("k_skan_po").ToString.Replace("'", "''") & "','" & _
                                                   dr("k_kod2").ToString.Replace("'", "''") & "','" & _
                                                   dr("k_skan_po").ToString.Replace("'", "''") & "'"
                                ' The insert and the k_wys flag below are separate operations on
                                ' different databases. A row is flagged only after this call
                                ' returns.
                                Tabela_Insert("INWE", cel, co, "INWE_ID", "INWE_ID", False)

                                cmd_update = New SqlCeCommand("update kliki set k_wys=1 where k_id=@k_id", con)
                                cmd_update.Parameters.AddWithValue("@k_id", dr("k_id"))
                                ' Reopens the SDF connection if it has been closed, so the update
                                ' can run.
                                If con.State = ConnectionState.Closed Then con.Open()
                                cmd_update.ExecuteNonQuery()
                                Application.DoEvents()

                            Next dr

                        Catch ex As Exception
                            ' After an error, rows already handled stay inserted and flagged. The
                            ' remaining rows stay unflagged and will be picked up by a later
                            ' import.
                            blad = True
                        End Try

                        ' The form closes before the result message is shown.
                        JK_Progres_Ukryj(_status)
                        con.Close()
                        Me.Close()
                        Application.DoEvents()
                        If blad = False Then
                            Form_Komunikat_Module.Komunikat("Zielone", "ICO_Informacja", "Uwaga", "|Dane z SDF zapisano.", "", "ICO_OK", "", "", True)
                        Else
                            Form_Komunikat_Module.Komunikat("Czerwone", "ICO_Informacja", "Uwaga", "|Dane z SDF NIE zapisane.", "", "ICO_OK", "", "", True)
                        End If
                    Else
                        ' Tu gdy brak danych do wczytania
                        JK_Progres_Ukryj(_status)
                        con.Close()
                        Me.Close()
                        Application.DoEvents()
                        Form_Komunikat_Module.Komunikat("Czerwone", "ICO_Informacja", "Uwaga", "|Brak danych do importu.||Dane z SDF NIE zapisane.", "", "ICO_OK", "", "", True)
                    End If
                End If
            End If

        Catch ex As Exception
            ' Catches failures in opening or reading the file before the row loop starts.
            JK_Progres_Ukryj(_status)
            Me.Close()
            Form_Komunikat_Module.Komunikat("Czerwone", "ICO_Informacja", "Uwaga", "|Dane z SDF NIE zapisane.", "", "ICO_OK", "", "", True)

        End Try

    End Sub

    ''' <summary>
    ''' Returns k_skan_po only if it is non-empty, contains only letters, digits or underscores, and
    ''' names an existing column "k_" + value. For example, "kod1" requires a column k_kod1 and then
    ''' selects INWM_kod1. Otherwise it throws ArgumentException.
    ''' </summary>
    Private Shared Function Nazwa_Kolumny_Skanu(ByVal dr As DataRow) As String
        Dim skan As String = dr("k_skan_po").ToString
        Dim poprawna As Boolean = skan <> ""
        For Each c As Char In skan
            If Not (Char.IsLetterOrDigit(c) OrElse c = "_"c) Then poprawna = False
        Next
        If Not poprawna OrElse Not dr.Table.Columns.Contains("k_" & skan) Then
            Throw New ArgumentException("Nieprawidłowa wartość k_skan_po.")
        End If
        Return skan
    End Function

    ''' <summary>
    ''' Builds a SELECT statement, leaving out WHERE or ORDER BY when the filter or sort text is
    ''' blank. On any error it returns an empty DataTable, never Nothing.
    ''' </summary>
    Private Function Tabela_Select_Local(ByVal _select As String, ByVal _from As String, ByVal _filtr As String, ByVal _sortuj As String, ByVal con As SqlCeConnection) As DataTable
        Dim T_Select As String = "SELECT " & _select.Trim & _
                                 " FROM " & _from.Trim & _
                                 IIf(_filtr.Trim <> "", " WHERE " & _filtr.Trim, "").ToString & _
                                 IIf(_sortuj.Trim <> "", " order by " & _sortuj.Trim, "").ToString
        Tabela_Select_Local = Nothing
        Try
            Dim adapter As New SqlCeDataAdapter(T_Select, con)
            Dim dt As New DataTable
            adapter.Fill(dt)
            Tabela_Select_Local = dt
        Catch ex As Exception
            Tabela_Select_Local = New DataTable
        End Try

    End Function

    Private Sub ComboBox_Osoba_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox_Osoba.SelectedIndexChanged
        ' Both handlers evaluate the same condition, so the order in which the two boxes are
        ' picked does not matter.
        Button_Wczytaj.Enabled = ComboBox_Osoba.Text.Trim <> "" And ComboBox_Kolektor.Text.Trim <> ""
    End Sub

    Private Sub ComboBox_Kolektor_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox_Kolektor.SelectedIndexChanged
        Button_Wczytaj.Enabled = ComboBox_Osoba.Text.Trim <> "" And ComboBox_Kolektor.Text.Trim <> ""
    End Sub
End Class
