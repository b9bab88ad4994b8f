' Loads product lists and scan results from files into the inventory data.
' Button_Wczytaj_Click_Wykonaj fills Form_Import's _TAB from a file in the format picked on the
' form, taking the dialog filter, default file name and field separator from that format's INWI
' row. Line-based formats pass each data line through Komunikat_licznik, which advances the module
' counter L, and then through _TAB_NewRow, which applies defaults and converts numbers; the DBF
' and Excel formats fill _TAB with a single query instead. The other routines write straight to
' the database for the inventory in Module1._Lista_Inw_KOD: import_XLS_Osoby adds INWO person
' rows, and import_Skanow asks whether to run the spreadsheet scan import, open the SDF import
' form, or read collector text files whose lines it books as INWE rows against the INWM master
' list. L is reset only at the start of each form load, so row numbers and fallback labels count
' from 1 per file.
Imports JK_Biblioteka_3_5
Imports System.IO
Imports System.Text


Module Module_Wczytywanie

    ''' <summary>
    ''' Running line count for the current form load, shared by Komunikat_licznik, which increments
    ''' it before each row, and the row builders. Because it is reset to 0 at the start of
    ''' Button_Wczytaj_Click_Wykonaj, the first data line gets 1, and that number becomes the row's
    ''' fallback label suffix and its INWM__ID.
    ''' </summary>
    Private L As Integer
    ''' <summary>
    ''' Reads the chosen file into _Form._TAB and reports the result in TSL_Status. _blad stays True
    ''' unless a path reaches an explicit _blad = False, and only then is Button_Zapisz enabled.
    ''' Every exception inside the dialog block is swallowed by the empty outer catch, so a
    ''' malformed line ends the load as not loaded, while rows already added stay in _TAB.
    ''' </summary>
    Public Sub Button_Wczytaj_Click_Wykonaj(ByVal _Form As Form_Import)
        Module1._status.Label.Text = "Wczytywanie danych z pliku..."

        Dim _blad As Boolean = True
        Dim plik_stream As IO.StreamReader
        Dim t() As String


        Dim _TAB_format As DataTable
        Dim _format_kolumny As String

        Dim wiersz As String = ""
        L = 0
        ' The format name comes from the combo box with its quotes doubled for the SQL literal.
        ' When no INWI row matches, no dialog is shown and the status reports the file as not
        ' loaded.
        _TAB_format = Tabela_Select("*", "INWI", "INWI_Nazwa = '" & _Form.ComboBox_Format.Text.Trim.Replace("'", "''") & "'", "", False)

        If _TAB_format.Rows.Count > 0 Then


            _format_kolumny = _TAB_format.Rows(0).Item("INWI_Kolumny_SDF").ToString.Trim
            ' Builds an empty table with the column names and types that every format fills. The
            ' literal select returns one row of placeholder values, which only fixes the schema
            ' and is cleared on the next line. _TAB_NewRow and the Excel Fill calls write into
            ' these columns by name.
            _Form._TAB = Tabela_WykonajPolecenie_ExecuteReader("Select  space(22) as INWM_KOD1, space(30) as INWM_KOD2, space(500) as INWM_Nazwa, 123456789.1234 as INWM_Ilosc, 123456789.12 as INWM_Cena, 0 as INWM_Archiwalny, 0 as INWM__ID, space(20) as INWM__ID_TOWARU, 0 as INWM__ID_TOWARU_wynik, '1900-01-01' as INWM_DATA , '1900-01-01' as INWM_DATWZ , 0 as INWM_Ilosc_OPK , space(50) as INWM_P1 ", False)
            _Form._TAB.Rows.Clear()


            _Form.OpenFileDialog1.Filter = _TAB_format.Rows(0).Item("INWI_Dialog_Filter")
            _Form.OpenFileDialog1.FileName = _TAB_format.Rows(0).Item("INWI_Dialog_FileName")

            Try
                If _Form.OpenFileDialog1.ShowDialog = DialogResult.OK Then


                    ' A file name still equal to the default from INWI counts as no file chosen
                    ' and leaves _blad True.
                    If _Form.OpenFileDialog1.FileName <> _TAB_format.Rows(0).Item("INWI_Dialog_FileName") Then

                        JK_Progres_Pokaz_Center_Form(_Form, Module1._status)
                        Application.DoEvents()

                        ' Each line-based case maps split fields to _TAB_NewRow in the order KOD1,
                        ' KOD2, name, quantity, price, ID_TOWARU_wynik, ID, ID_TOWARU, date,
                        ' DATWZ, pack quantity, P1. A line with fewer fields than the highest
                        ' index used throws in this method, not inside _TAB_NewRow, so it ends the
                        ' whole load as not loaded.
                        Select Case _Form.ComboBox_Format.Text.Trim
                            Case "Plik RP...."

                                With _Form
                                    ' Replaces _TAB with a DBF query. The table name is
                                    ' SafeFileName cut before its last dot, and the folder is
                                    ' FileName cut after its last separator, separator included,
                                    ' so X:\d\stan.dbf gives table stan in folder X:\d\. A name
                                    ' without a dot makes Mid throw, and the load is reported as
                                    ' not loaded. The registry value Pole dodatkowe is inserted as
                                    ' a column expression for both INWM__ID_TOWARU and INWM_KOD2.
                                    ._TAB = Tabela_Select_DBFIV("ID_TOWARU as INWM__ID_TOWARU_wynik ,ID as INWM__ID, " & JK_Biblioteka_3_5.JK_Rejestry.Rejestr_Odczytaj("Pole dodatkowe").ToString.Trim & " as INWM__ID_TOWARU, KODKR_1 as INWM_KOD1, " & JK_Biblioteka_3_5.JK_Rejestry.Rejestr_Odczytaj("Pole dodatkowe").ToString.Trim & " as INWM_KOD2, NAZWA as INWM_Nazwa, ILAKT as INWM_Ilosc, CZLNT as INWM_Cena ,DATZK as INWM_DATA ,DATWZ as INWM_DATWZ, 0.00 as INWM_Ilosc_OPK, '' as INWM_P1 ", Mid(.OpenFileDialog1.SafeFileName, 1, InStrRev(.OpenFileDialog1.SafeFileName, ".") - 1), "", "", Mid(.OpenFileDialog1.FileName, 1, (InStrRev(.OpenFileDialog1.FileName, IO.Path.DirectorySeparatorChar) - 0)))
                                End With


                            Case "Plik plu.dat"


                                ' This reader uses StreamReader's default encoding, UTF-8 unless a
                                ' byte order mark says otherwise; several formats further down
                                ' pass windows-1250 explicitly.
                                plik_stream = New IO.StreamReader(_Form.OpenFileDialog1.FileName.ToString())
                                While True
                                    wiersz = plik_stream.ReadLine()
                                    If IsNothing(wiersz) Then Exit While
                                    ' Called before the row is built, so L is the 1-based number
                                    ' of the line being processed.
                                    Komunikat_licznik()
                                    t = wiersz.Split(_TAB_format.Rows(0).Item("INWI_Separator"))
                                    ' Field 0 is KOD1; field 4 is both KOD2 and ID_TOWARU; field 1
                                    ' is the name, 2 the quantity and 3 the price. The line number
                                    ' fills both numeric IDs.
                                    _TAB_NewRow(L, t(0), t(4), t(1), t(2), t(3), CStr(L), CStr(L), t(4), "1900-01-01", "1900-01-01", CStr(0), "", _Form)
                                End While

                            Case "Plik TXT (Greenpoint)"

                                plik_stream = New IO.StreamReader(_Form.OpenFileDialog1.FileName.ToString())
                                While True
                                    wiersz = plik_stream.ReadLine()
                                    If IsNothing(wiersz) Then Exit While
                                    Komunikat_licznik()
                                    t = wiersz.Split(_TAB_format.Rows(0).Item("INWI_Separator"))
                                    ' Field 0 is KOD1, 5 is KOD2, 6 the name, 8 the quantity and 2
                                    ' the price. The line number fills all three ID fields.
                                    _TAB_NewRow(L, t(0), t(5), t(6), t(8), t(2), CStr(L), CStr(L), CStr(L), "1900-01-01", "1900-01-01", CStr(0), "", _Form)
                                End While

                            Case "Plik stock.txt"

                                plik_stream = New IO.StreamReader(_Form.OpenFileDialog1.FileName.ToString())
                                While True
                                    wiersz = plik_stream.ReadLine()
                                    If IsNothing(wiersz) Then Exit While
                                    Komunikat_licznik()
                                    t = wiersz.Split(_TAB_format.Rows(0).Item("INWI_Separator"))


                                    ' L is 1 only on the first line, so that line's first field is
                                    ' written to the registry once per load as the shop number.
                                    If L = 1 Then
                                        JK_Rejestry.Rejestr_Zapisz("Numer sklepu CALVIRIX", t(0))
                                    End If

                                    ' Field 2 is KOD1, field 1 is KOD2 and ID_TOWARU, 3 the name,
                                    ' 5 the quantity and 6 the price. On rows after the first,
                                    ' field 0 is not read.
                                    _TAB_NewRow(L, t(2), t(1), t(3), t(5), t(6), CStr(L), CStr(L), t(1), "1900-01-01", "1900-01-01", CStr(0), "", _Form)
                                End While

                            Case "Plik towarowy TXT (Etos)"

                                ' Decoded with the windows-1250 code page instead of the default
                                ' UTF-8.
                                plik_stream = New IO.StreamReader(_Form.OpenFileDialog1.FileName.ToString(), System.Text.Encoding.GetEncoding("windows-1250"))
                                While True
                                    wiersz = plik_stream.ReadLine()
                                    If IsNothing(wiersz) Then Exit While
                                    Komunikat_licznik()
                                    t = wiersz.Split(_TAB_format.Rows(0).Item("INWI_Separator"))
                                    ' This is a product list only: field 0 fills both codes and
                                    ' field 1 the name, while quantity, price and pack quantity
                                    ' are 0.
                                    _TAB_NewRow(L, t(0), t(0), t(1), CStr(0), CStr(0), CStr(L), CStr(L), CStr(0), "1900-01-01", "1900-01-01", CStr(0), "", _Form)
                                End While

                            Case "Plik stanów TXT (Etos)"

                                plik_stream = New IO.StreamReader(_Form.OpenFileDialog1.FileName.ToString(), System.Text.Encoding.GetEncoding("windows-1250"))
                                Dim i As Integer = 1
                                While True
                                    wiersz = plik_stream.ReadLine()
                                    If IsNothing(wiersz) Then Exit While
                                    i = i + 1
                                    If i > 12 Then Exit While
                                End While

                                While True
                                    wiersz = plik_stream.ReadLine()
                                    If IsNothing(wiersz) Then Exit While
                                    Komunikat_licznik()
                                    t = wiersz.Split(_TAB_format.Rows(0).Item("INWI_Separator"))
                                    ' Field 0 fills both codes, 1 the name and 2 the quantity; the
                                    ' price is 0.
                                    _TAB_NewRow(L, t(0), t(0), t(1), t(2), CStr(0), CStr(L), CStr(L), CStr(0), "1900-01-01", "1900-01-01", CStr(0), "", _Form)
                                End While

                            Case "Plik stanów TXT (EuroApteka)"

                                plik_stream = New IO.StreamReader(_Form.OpenFileDialog1.FileName.ToString(), System.Text.Encoding.GetEncoding("windows-1250"))
                                While True
                                    wiersz = plik_stream.ReadLine()
                                    If IsNothing(wiersz) Then Exit While
                                    Komunikat_licznik()
                                    t = wiersz.Split(_TAB_format.Rows(0).Item("INWI_Separator"))
                                    ' Field 3 is KOD1, 2 is KOD2 and ID_TOWARU, 1 the name and 6
                                    ' the quantity. Field 7 is the date, replaced by 1900-01-01
                                    ' when blank, and field 5 is the pack quantity, which
                                    ' _TAB_NewRow turns into 1 when blank. IIf evaluates t(7)
                                    ' either way, so every line needs at least eight fields.
                                    _TAB_NewRow(L, t(3), t(2), t(1), t(6), CStr(0), CStr(L), CStr(L), t(2), CStr(IIf(t(7).Trim <> "", t(7), "1900-01-01")), "1900-01-01", t(5), "", _Form)
                                End While

                            Case "Piotr i Paweł"

                                plik_stream = New IO.StreamReader(_Form.OpenFileDialog1.FileName.ToString(), System.Text.Encoding.GetEncoding("windows-1250"))
                                While True
                                    wiersz = plik_stream.ReadLine()
                                    If IsNothing(wiersz) Then Exit While
                                    Komunikat_licznik()
                                    t = wiersz.Split(_TAB_format.Rows(0).Item("INWI_Separator"))
                                    ' Field 1 fills both codes and ID_TOWARU, and field 0 the
                                    ' name; quantity and price are 0.
                                    _TAB_NewRow(L, t(1), t(1), t(0), CStr(0), CStr(0), CStr(L), CStr(L), t(1), "1900-01-01", "1900-01-01", CStr(0), "", _Form)
                                End While

                            Case "Plik towarowy (Smyk)"

                                plik_stream = New IO.StreamReader(_Form.OpenFileDialog1.FileName.ToString(), System.Text.Encoding.GetEncoding("windows-1250"))
                                While True
                                    wiersz = plik_stream.ReadLine()
                                    If IsNothing(wiersz) Then Exit While
                                    Komunikat_licznik()
                                    t = wiersz.Split(_TAB_format.Rows(0).Item("INWI_Separator"))
                                    ' Field 0 goes to INWM_P1, and this is the only line format
                                    ' that sets it. Fields 2 and 3 are KOD1 and KOD2, with 3 also
                                    ' used as ID_TOWARU; 1 is the name and 4 the price.
                                    _TAB_NewRow(L, t(2), t(3), t(1), CStr(0), t(4), CStr(L), CStr(L), t(3), "1900-01-01", "1900-01-01", CStr(0), t(0), _Form)
                                End While

                            Case "Plik towarowy (ProfiLab)"

                                plik_stream = New IO.StreamReader(_Form.OpenFileDialog1.FileName.ToString(), System.Text.Encoding.GetEncoding("windows-1250"))
                                While True
                                    wiersz = plik_stream.ReadLine()
                                    If IsNothing(wiersz) Then Exit While
                                    Komunikat_licznik()
                                    t = wiersz.Split(_TAB_format.Rows(0).Item("INWI_Separator"))
                                    ' Field 1 fills both codes and field 0 the name. The line
                                    ' number fills all three ID fields.
                                    _TAB_NewRow(L, t(1), t(1), t(0), CStr(0), CStr(0), CStr(L), CStr(L), CStr(L), "1900-01-01", "1900-01-01", CStr(0), "", _Form)
                                End While

                            Case "Plik towarowy (Szachownica)"

                                Try

                                    Dim Conn As String
                                    Conn = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & _Form.OpenFileDialog1.FileName & ";Extended Properties='Excel 12.0;HDR=YES';"

                                    Dim CnStr As String
                                    ' HDR=YES makes the first sheet row supply the column names
                                    ' the select uses: LP fills all three ID fields, EAN is KOD1,
                                    ' Kod towaru is KOD2, and Ilość is the quantity.
                                    CnStr = "SELECT LP as INWM__ID_TOWARU_wynik ,LP as INWM__ID, LP as INWM__ID_TOWARU, EAN as INWM_KOD1, [Kod towaru] as INWM_KOD2, NAZWA as INWM_Nazwa, [Ilość] as INWM_Ilosc, 0.00 as INWM_Cena ,'1900-01-01' as INWM_DATA ,'1900-01-01' as INWM_DATWZ, 0.00 as INWM_Ilosc_OPK, '' as INWM_P1 , 0 as INWM_Archiwalny FROM [Sheet1$]"


                                    Dim cn As OleDb.OleDbConnection
                                    Dim daOleDb As OleDb.OleDbDataAdapter
                                    Dim cmdOleDb As OleDb.OleDbCommand

                                    cn = New OleDb.OleDbConnection(Conn)
                                    cn.Open()

                                    cmdOleDb = New System.Data.OleDb.OleDbCommand(CnStr, cn)
                                    daOleDb = New OleDb.OleDbDataAdapter(cmdOleDb)
                                    ' Fill appends rows to the schema table built earlier and
                                    ' matches result columns to _TAB's columns by name. It
                                    ' bypasses _TAB_NewRow, so the select itself must supply every
                                    ' default: zero price, 1900-01-01 dates, empty P1 and
                                    ' Archiwalny 0.
                                    daOleDb.Fill(_Form._TAB)
                                    daOleDb.Dispose()


                                    cmdOleDb.Dispose()
                                    cn.Close()
                                    cn.Dispose()

                                    _blad = False

                                Catch ex As Exception

                                    JK_Progres_Ukryj(Module1._status)
                                    JK_Biblioteka_3_5.Komunikat("Czerwone", "ICO_Uwaga", "Błąd", ex.Message, "", "ICO_OK", "", "", True)
                                    ' Passed on to the outer catch, which skips _blad = False, so the
                                    ' file is reported as not loaded.
                                    Throw
                                End Try

                            Case "Plik towarowy (Prima Moda)"

                                plik_stream = New IO.StreamReader(_Form.OpenFileDialog1.FileName.ToString(), System.Text.Encoding.GetEncoding("windows-1250"))
                                While True
                                    wiersz = plik_stream.ReadLine()
                                    If IsNothing(wiersz) Then Exit While
                                    Komunikat_licznik()
                                    ' Quotes are removed from the whole line before the split, so
                                    ' a separator inside a quoted field still divides it. Field 2
                                    ' is KOD1, 0 is KOD2 and 1 the name.
                                    wiersz = wiersz.Replace("""", "")
                                    t = wiersz.Split(_TAB_format.Rows(0).Item("INWI_Separator"))
                                    _TAB_NewRow(L, t(2), t(0), t(1), CStr(0), CStr(0), CStr(L), CStr(L), CStr(L), "1900-01-01", "1900-01-01", CStr(0), "", _Form)
                                End While

                            Case "Plik towarowy (EWTEX)"

                                Try

                                    Dim Conn As String
                                    Conn = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & _Form.OpenFileDialog1.FileName & ";Extended Properties='Excel 12.0;HDR=YES';"

                                    Dim CnStr As String
                                    ' Only Kod, Indeks and NAZWA are read from the sheet. All IDs,
                                    ' quantities and prices are 0, so these rows carry codes and
                                    ' names only.
                                    CnStr = "SELECT 0 as INWM__ID_TOWARU_wynik ,0 as INWM__ID, 0 as INWM__ID_TOWARU, Kod as INWM_KOD1, Indeks as INWM_KOD2, NAZWA as INWM_Nazwa, 0 as INWM_Ilosc, 0.00 as INWM_Cena ,'1900-01-01' as INWM_DATA ,'1900-01-01' as INWM_DATWZ, 0.00 as INWM_Ilosc_OPK, '' as INWM_P1 , 0 as INWM_Archiwalny FROM [mkowal$]"


                                    Dim cn As OleDb.OleDbConnection
                                    Dim daOleDb As OleDb.OleDbDataAdapter
                                    Dim cmdOleDb As OleDb.OleDbCommand

                                    cn = New OleDb.OleDbConnection(Conn)
                                    cn.Open()

                                    cmdOleDb = New System.Data.OleDb.OleDbCommand(CnStr, cn)
                                    daOleDb = New OleDb.OleDbDataAdapter(cmdOleDb)
                                    daOleDb.Fill(_Form._TAB)
                                    daOleDb.Dispose()


                                    cmdOleDb.Dispose()
                                    cn.Close()
                                    cn.Dispose()

                                    _blad = False

                                Catch ex As Exception

                                    JK_Progres_Ukryj(Module1._status)
                                    JK_Biblioteka_3_5.Komunikat("Czerwone", "ICO_Uwaga", "Błąd", ex.Message, "", "ICO_OK", "", "", True)
                                    ' Passed on to the outer catch, which skips _blad = False, so the
                                    ' file is reported as not loaded.
                                    Throw
                                End Try

                        End Select

                        ' Reached by every case that did not throw. This includes combo text that
                        ' matches no case, which leaves _TAB empty but still counts as loaded.
                        _blad = False
                    End If

                End If
            Catch ex As Exception

            End Try

        End If

        Try
            ' plik_stream is still Nothing on the DBF and Excel paths, after a cancelled dialog,
            ' or when no format matched. The resulting exception is swallowed, so the status
            ' update below still runs.
            plik_stream.Close()
            plik_stream = Nothing
        Catch ex As Exception
        End Try


        JK_Progres_Ukryj(Module1._status)

        If Not _blad Then
            _Form.Button_Zapisz.Enabled = True
            _Form.TSL_Status.Text = "Plik został wczytany."
        Else
            _Form.TSL_Status.Text = "Plik NIE został wczytany."
        End If

    End Sub


    Private Sub _TAB_NewRow(ByVal Licznik As Integer, ByVal _INWM_KOD1 As String, ByVal _INWM_KOD2 As String, ByVal _INWM_Nazwa As String, ByVal _INWM_Ilosc As String, ByVal _INWM_Cena As String, ByVal _INWM__ID_TOWARU_wynik As String, ByVal _INWM__ID As String, ByVal _INWM__ID_TOWARU As String, ByVal _INWM_DATA As String, ByVal _INWM_DATWZ As String, ByVal _INWM_Ilosc_OPK As String, ByVal _INWM_P1 As String, ByVal _Form As Form_Import)
        Try
            Dim NewRow = _Form._TAB.NewRow

            NewRow("INWM_KOD1") = IIf(_INWM_KOD1.Replace("""", "").Trim <> "", _INWM_KOD1.Replace("""", "").Trim, IIf(_INWM_KOD2.Replace("""", "").Trim <> "", _INWM_KOD2.Replace("""", "").Trim, "Brak obu kodów! " & Licznik))
            NewRow("INWM_KOD2") = IIf(_INWM_KOD2.Replace("""", "").Trim <> "", _INWM_KOD2.Replace("""", "").Trim, IIf(_INWM_KOD1.Replace("""", "").Trim <> "", _INWM_KOD1.Replace("""", "").Trim, "Brak obu kodów! " & Licznik))
            NewRow("INWM_Nazwa") = IIf(_INWM_Nazwa.Replace("""", "").Trim <> "", _INWM_Nazwa.Replace("""", "").Trim, "Brak nazwy! " & Licznik)
            ' Dots become commas before CDbl, which parses with the current culture. Under a
            ' culture with a decimal comma, 12.50 reads as 12.5; under a dot culture, the comma is
            ' taken as a group separator. An empty field throws and drops the row.
            NewRow("INWM_Ilosc") = CDbl(_INWM_Ilosc.Trim.Replace(".", ","))
            NewRow("INWM_Cena") = CDbl(_INWM_Cena.Trim.Replace(".", ","))
            NewRow("INWM_Archiwalny") = 0

            ' Blank IDs become 0. IIf evaluates both branches, which has no side effect here
            ' because both are plain values.
            NewRow("INWM__ID_TOWARU_wynik") = IIf(_INWM__ID_TOWARU_wynik.Trim <> "", _INWM__ID_TOWARU_wynik.Trim, 0)
            NewRow("INWM__ID") = IIf(_INWM__ID.Trim <> "", _INWM__ID.Trim, 0)
            NewRow("INWM__ID_TOWARU") = IIf(_INWM__ID_TOWARU.Trim <> "", _INWM__ID_TOWARU.Trim, 0)

            NewRow("INWM_DATA") = IIf(_INWM_DATA.Trim <> "", _INWM_DATA.Trim, "1900-01-01")
            NewRow("INWM_DATWZ") = IIf(_INWM_DATWZ.Trim <> "", _INWM_DATWZ.Trim, "1900-01-01")
            ' A blank pack quantity becomes 1, not 0. Most callers pass 0, so only the format that
            ' passes a file field here can end up with the 1.
            NewRow("INWM_Ilosc_OPK") = IIf(_INWM_Ilosc_OPK.Trim <> "", _INWM_Ilosc_OPK.Trim, 1)
            NewRow("INWM_P1") = _INWM_P1.Trim


            _Form._TAB.Rows.Add(NewRow)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Advances the shared line counter and rewrites the status label. DoEvents lets the window
    ''' process pending messages during long reads, so the label repaints and the form stays
    ''' responsive mid-load.
    ''' </summary>
    Private Sub Komunikat_licznik()
        L = L + 1
        Module1._status.Label.Text = "Import pliku... (" & L & ")"
        My.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Adds one INWE scan row per spreadsheet line for the current inventory, reading the sheet
    ''' skany z komputera euro with the columns line_id, ean, name, pack_amount and quantity. Each
    ''' line is matched to the master list first by KOD2 = / plus line_id, then by KOD1 = ean. The
    ''' match decides the stored name, the pack size and the two marker fields.
    ''' </summary>
    Sub import_XLS_EuroApteka()
        Dim OFD As New OpenFileDialog()
        OFD.Filter = "Excel 2007|*.xlsx|Excel 97-2003|*.xls"
        OFD.FileName = "*.xlsx"
        OFD.ShowDialog()
        Form1.Refresh()
        ' Cancel is detected by the file name still being one of the default patterns; the
        ' ShowDialog result is not checked.
        If OFD.FileName <> "*.xls" And OFD.FileName <> "*.xlsx" Then
            JK_Progres_Pokaz_Center_Form(Form1, Module1._status)
            Try

                Dim _tab As New DataTable


                Dim Conn As String
                Conn = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & OFD.FileName & ";Extended Properties='Excel 12.0;HDR=YES';"

                Dim CnStr As String
                CnStr = "SELECT * FROM [skany z komputera euro$]"


                Dim cn As OleDb.OleDbConnection
                Dim daOleDb As OleDb.OleDbDataAdapter
                Dim cmdOleDb As OleDb.OleDbCommand

                cn = New OleDb.OleDbConnection(Conn)
                cn.Open()

                cmdOleDb = New System.Data.OleDb.OleDbCommand(CnStr, cn)
                daOleDb = New OleDb.OleDbDataAdapter(cmdOleDb)
                daOleDb.Fill(_tab)
                daOleDb.Dispose()


                cmdOleDb.Dispose()
                cn.Close()
                cn.Dispose()


                Dim s As Integer = 0
                Dim d As Integer = _tab.Rows.Count

                For Each _xls_row As DataRow In _tab.Rows

                    ' Reading stops at the first row with a blank line_id rather than skipping it,
                    ' so rows after a gap are not imported.
                    If JK_Null(_xls_row.Item("line_id").ToString, "") = "" Then Exit For

                    Dim w_nazwa As String

                    w_nazwa = "XLS - " & _xls_row.Item("name").ToString.Trim
                    Dim w_artykuł As String = " - "
                    Dim w_opakowanie As String = " - "

                    Dim w_index As Integer = 0
                    Dim w_ilosc As Double


                    ' pack_amount is converted to Integer implicitly. A blank or non-numeric cell
                    ' throws and ends the import at this row, while earlier inserts remain.
                    Dim w_ilosc_opk As Integer = _xls_row.Item("pack_amount").ToString.Trim
                    ' line_id passes through CInt before the lookup, so 0042 searches for KOD2
                    ' /42. A value CInt rejects throws and stops the import.
                    Dim _tab6 As DataTable = Tabela_Select("*", "INWM", "(INWM_KOD2 = '/" & CInt(_xls_row.Item("line_id").ToString.Trim) & "'  ) and INWM_Archiwalny=0", "", False)

                    ' If line_id finds nothing, the EAN is tried as KOD1. Without either match,
                    ' the row keeps the XLS - name prefix, takes the pack size from the sheet, and
                    ' stores - in both marker fields.
                    If _tab6.Rows.Count = 0 Then
                        _tab6 = Tabela_Select("*", "INWM", "(INWM_KOD1 = '" & _xls_row.Item("ean").ToString.Trim.Replace("'", "''") & "'  ) and INWM_Archiwalny=0", "", False)
                        If _tab6.Rows.Count <> 0 Then
                            w_artykuł = "EAN"
                            w_opakowanie = "KOD1"
                            w_ilosc_opk = _tab6.Rows(0).Item("INWM_Ilosc_OPK").ToString.Trim
                            w_nazwa = _xls_row.Item("name").ToString.Trim
                        End If
                    Else
                        w_artykuł = "KR_KOD"
                        w_opakowanie = "KOD2"
                        w_ilosc_opk = _tab6.Rows(0).Item("INWM_Ilosc_OPK").ToString.Trim
                        w_nazwa = _xls_row.Item("name").ToString.Trim

                    End If

                    w_nazwa = w_nazwa.Replace("'", "''")
                    ' The quantity is divided by the pack size, so quantity 24 with pack 6 stores
                    ' 4, written with a dot for SQL. Zone S99999, collector and person XLS, and
                    ' the current time mark the row as a spreadsheet import. w_artykuł goes to
                    ' INWE_kr_kod and w_opakowanie to INWE_Skan_Po.
                    Tabela_Insert("INWE", "INWE_INW_Kod, INWE_KOD1, INWE_KOD2, INWE_Nazwa, INWE_Ilosc, INWE_Cena, INWE_Strefa, INWE_Strefa2, INWE_Kolektor, INWE_Osoba, INWE_Archiwalny, INWE__INWM_ID,INWE_czas,INWE_kr_kod ,INWE_Skan_Po", "" & Module1._Lista_Inw_KOD & ",'" & _xls_row.Item("ean").ToString.Trim.Replace("'", "''") & "','/" & CInt(_xls_row.Item("line_id").ToString.Trim) & "','" & w_nazwa & "'," & (CDbl(_xls_row.Item("quantity").ToString.Trim) / w_ilosc_opk).ToString.Replace(",", ".") & "," & 0 & ",'S99999','S99999','XLS','XLS',0," & 0 & ",'" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "','" & w_artykuł & "','" & w_opakowanie & "'", "INWE_ID", "INWE_ID", False)


                    s = s + 1
                    ' d counts every sheet row, including any after the first blank line_id, so
                    ' the progress may stop short of d.
                    Module1._status.Label.Text = "Wczytywanie danych (" & s & " z " & d & ")"
                    My.Application.DoEvents()
                Next

            Catch ex As Exception
                ' Any failure shows its message and stops the import; rows already inserted are
                ' not removed here.
                JK_Progres_Ukryj(Module1._status)
                JK_Biblioteka_3_5.Komunikat("Czerwone", "ICO_Uwaga", "Błąd", ex.Message, "", "ICO_OK", "", "", True)

            End Try
            JK_Progres_Ukryj(Module1._status)
        End If
    End Sub

    ''' <summary>
    ''' Adds one INWO person row per line of the OSOBY sheet for the current inventory, taking
    ''' NAZWISKO and DOKUMENT and leaving zone and collector empty. Reading stops at the first blank
    ''' NAZWISKO. Any error shows its message and ends the import, and earlier rows stay.
    ''' </summary>
    Sub import_XLS_Osoby()
        Dim OFD As New OpenFileDialog()
        OFD.Filter = "Excel 2007|*.xlsx|Excel 97-2003|*.xls"
        OFD.FileName = "*.xlsx"
        OFD.ShowDialog()
        Form1.Refresh()
        If OFD.FileName <> "*.xls" And OFD.FileName <> "*.xlsx" Then
            JK_Progres_Pokaz_Center_Form(Form1, Module1._status)
            Try

                Dim _tab As New DataTable


                Dim Conn As String
                Conn = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & OFD.FileName & ";Extended Properties='Excel 12.0;HDR=YES';"

                Dim CnStr As String
                CnStr = "SELECT * FROM [OSOBY$]"


                Dim cn As OleDb.OleDbConnection
                Dim daOleDb As OleDb.OleDbDataAdapter
                Dim cmdOleDb As OleDb.OleDbCommand

                cn = New OleDb.OleDbConnection(Conn)
                cn.Open()

                cmdOleDb = New System.Data.OleDb.OleDbCommand(CnStr, cn)
                daOleDb = New OleDb.OleDbDataAdapter(cmdOleDb)
                daOleDb.Fill(_tab)
                daOleDb.Dispose()


                cmdOleDb.Dispose()
                cn.Close()
                cn.Dispose()


                For Each _xls_row As DataRow In _tab.Rows

                    If JK_Null(_xls_row.Item("NAZWISKO"), "") = "" Then Exit For

                    Tabela_Insert("INWO", " INWO_INW_Kod, INWO_Nazwisko, INWO_NrDok, INWO_Strefa, INWO_Kolektor, INWO_Archiwalny", "" & Module1._Lista_Inw_KOD & ",'" & _xls_row.Item("NAZWISKO").ToString.Trim.Replace("'", "''") & "','" & _xls_row.Item("DOKUMENT").ToString.Trim.Replace("'", "''") & "','','',0", "INWO_ID", "INWO_ID", False)



                    My.Application.DoEvents()
                Next
            Catch ex As Exception
                JK_Progres_Ukryj(Module1._status)
                JK_Biblioteka_3_5.Komunikat("Czerwone", "ICO_Uwaga", "Błąd", ex.Message, "", "ICO_OK", "", "", True)

            End Try
            JK_Progres_Ukryj(Module1._status)
        End If
    End Sub

    ''' <summary>
    ''' Asks which import to run and dispatches. OK on the first question runs the spreadsheet scan
    ''' import. On the second question, any answer but OK leads to the SDF path, which asks once
    ''' more before opening Form_Import_SDF, while OK falls through to the collector text import
    ''' below.
    ''' </summary>
    Sub import_Skanow(ByVal _form As Form1)

        If Komunikat("Czerwone", "ICO_Pytanie", "Uwaga", "|Czy krjest to import z pliku XLS (EoroApteka)?", "Tak", "", "Nie", "", True) = DialogResult.OK Then
            import_XLS_EuroApteka()
        ElseIf Komunikat("Czerwone", "ICO_Pytanie", "Uwaga", "|Import zeskanowanych towarów.||Jaki typ działania wykonać?", "Import z pliku TXT", "", "Import z bazy SDF", "", True) <> DialogResult.OK Then

            If Komunikat("Zielone", "ICO_Informacja", "Uwaga", "|Skopiuj najpierw plik SDF z kolektora na komputer.", "Zamknij", "", "Rozpocznij import z bazy SDF", "", True) <> DialogResult.OK Then
                Dim frm_new_inwe_SDF As New Form_Import_SDF
                frm_new_inwe_SDF.ShowDialog()
            End If

        Else

            Dim _tab, _tab2 As DataTable


            'WYBÓR PLIKU DO IMPORTU
            Dim OFD As New OpenFileDialog
            OFD.Title = "Otwórz plik z kolektora"
            OFD.FileName = "*.txt"
            ' Several collector files can be imported at once. Each file gets its own reader,
            ' counters and error handling, so a caught error in one file does not stop the next.
            OFD.Multiselect = True

            If OFD.ShowDialog(_form) = DialogResult.OK Then
                For Each Plik As String In OFD.FileNames

                    Dim txt_statusbar As String = Module1._status.Label.Text
                    Module1._status.Label.Text = "Import pliku ofline z kolektora..."
                    JK_Progres_Pokaz_Center_Form(_form, Module1._status)

                    Dim plik_stream As IO.StreamReader
                    ' The reader is opened before the Try below, so a file that cannot be opened
                    ' raises out of import_Skanow and skips the remaining files.
                    plik_stream = New IO.StreamReader(Plik.ToString())

                    ' The file name carries metadata split on underscores: index 2 is the
                    ' collector, 4 the person and 5 the time. The split runs over the whole path,
                    ' so C:\dane\a_b_K1_c_P_T.txt gives K1, P and T, and an underscore in a folder
                    ' name shifts every index. A name with too few parts throws inside the Try and
                    ' abandons that file.
                    Dim plik_nazwa() As String = Plik.Replace(".txt", "").Split(CChar("_"))
                    Dim pola_wiersza() As String
                    Dim plik_wiersz As String = ""


                    Dim txt_nazwa As String = "Brak EAN na liście master!"
                    Dim txt_cena As String = "0"
                    Dim txt_idt As Integer = 0
                    ' Holds the ID of the first INWE row inserted against a master row with stock
                    ' left, counted from the start of this file or from the last line whose code
                    ' was missing from the master list; it is -1 when there is none. The summing
                    ' option below adds unmatched quantities onto that row.
                    Dim txt_isp As Integer = -1
                    Dim dos_ilosc As Object

                    _tab = Tabela_Select("*", "INWO", "INWO_INW_Kod=" & Module1._Lista_Inw_KOD & " and (NOT (INWO_Archiwalny = 1))", "", False)
                    _tab2 = Tabela_Select("*", "INWE", "INWE_INW_Kod=" & Module1._Lista_Inw_KOD & " and (NOT (INWE_Archiwalny = 1))", "", False)


                    Dim txt_osoba As String = "inna osoba"
                    'WPIS DANYCH
                    Try

                        Dim i As Integer = 0

                        While 1 = 1
                            plik_wiersz = plik_stream.ReadLine()
                            If IsNothing(plik_wiersz) Then Exit While

                            i = i + 1
                            Module1._status.Label.Text = "Import pliku ofline z kolektora... (" & i & ")"
                            My.Application.DoEvents()
                            ' Each line is zone#code#quantity#kr_kod. A line with fewer than four
                            ' fields throws, and the catch below names the file and line and
                            ' abandons the rest of this file; rows already inserted stay.
                            pola_wiersza = plik_wiersz.Split("#")

                            ' Builds the same text key that the next query builds from INWE
                            ' columns: collector#zone#code#quantity#person#time#kr_kod. The
                            ' quantity is rendered with three decimals and a dot, so 2 becomes
                            ' 2.000, and a match relies on INWE_Ilosc cast to nvarchar giving that
                            ' same text.
                            Dim _t As String = plik_nazwa(2) & "#" & pola_wiersza(0) & "#" & pola_wiersza(1) & "#" & Format(CDbl(pola_wiersza(2).ToString.Replace(".", ",")), "#######0.000").Replace(",", ".") & "#" & plik_nazwa(4) & "#" & plik_nazwa(5) & "#" & pola_wiersza(3)

                            Dim _tabl As DataTable = Tabela_Select("*", "INWE", "(NOT (INWE_Archiwalny = 1)) and  INWE_Kolektor + '#' + INWE_Strefa  + '#' + INWE_KOD1 + '#' + cast(INWE_Ilosc as nvarchar(50)) + '#' + INWE_Osoba + '#' + INWE_czas + '#' + INWE_kr_kod='" & _t.Replace("'", "''") & "'", "", False)
                            ' Only lines with no non-archived INWE row carrying the identical key
                            ' are booked, so an exact repeat of an already imported line is
                            ' skipped.
                            If _tabl.Rows.Count = 0 Then


                                txt_osoba = plik_nazwa(4).ToString.Trim
                                txt_cena = "0"
                                txt_nazwa = "Brak EAN na liście master!"
                                txt_idt = 0

                                ' Znajdz towar i wyciagnij jego cene
                                Dim _s1 As String = " INWM_ID, INWM_INW_Kod, INWM_KOD1, INWM_Nazwa, INWM_Cena, INWM_Archiwalny, INWM__ID, INWM__ID_TOWARU, INWM_DATA, INWM_DATWZ, INWM_Ilosc, ISNULL ((SELECT     ISNULL(SUM(ISNULL(INWE_Ilosc, 0)), 0) AS INWE_Ilosc FROM         INWE AS INWE WHERE     (NOT (INWE_Archiwalny = 1)) GROUP BY INWE_KOD1, INWE_INW_Kod, INWE__INWM_ID HAVING      (INWE_INW_Kod = INWM.INWM_INW_Kod) AND (INWE_KOD1 = INWM.INWM_KOD1) AND (INWE__INWM_ID = INWM.INWM_ID)), 0) AS il_e, " &
  " ISNULL(INWM_Ilosc - ISNULL ((SELECT     ISNULL(SUM(ISNULL(INWE_Ilosc, 0)), 0) AS INWE_Ilosc FROM         INWE AS INWE WHERE     (NOT (INWE_Archiwalny = 1)) GROUP BY INWE_KOD1, INWE_INW_Kod, INWE__INWM_ID HAVING      (INWE_INW_Kod = INWM.INWM_INW_Kod) AND (INWE_KOD1 = INWM.INWM_KOD1) AND (INWE__INWM_ID = INWM.INWM_ID)), 0), 0) " &
   " AS dostepna_ilosc"

                                Dim _s2 As String = "INWM"
                                ' _s1 adds il_e, the sum of non-archived INWE quantities already
                                ' booked to a master row with the same inventory code, KOD1 and
                                ' INWM_ID, and dostepna_ilosc, which is INWM_Ilosc minus that sum.
                                ' This filter keeps only non-archived rows of the current
                                ' inventory whose remaining quantity is above 0. For example, 10
                                ' with 7 booked leaves 3 and qualifies; 10 with 10 booked does
                                ' not.
                                Dim _s3 As String = " (NOT (INWM_Archiwalny = 1))  AND (INWM_INW_Kod = " & Module1._Lista_Inw_KOD & ") AND (ISNULL(INWM_Ilosc - ISNULL ((SELECT     ISNULL(SUM(ISNULL(INWE_Ilosc, 0)), 0) AS INWE_Ilosc FROM         INWE AS INWE WHERE     (NOT (INWE_Archiwalny = 1)) GROUP BY INWE_KOD1, INWE_INW_Kod, INWE__INWM_ID HAVING      (INWE_INW_Kod = INWM.INWM_INW_Kod) AND (INWE_KOD1 = INWM.INWM_KOD1) AND (INWE__INWM_ID = INWM.INWM_ID)), 0), 0) > 0)"
                                ' Newest INWM_DATA first, so the newest delivery that still has
                                ' stock left is the one charged.
                                Dim _s4 As String = "INWM_DATA DESC"

                                ' dos_ilosc holds the scanned quantity as a string with a decimal
                                ' comma. The CDbl below and later arithmetic convert it with the
                                ' current culture, e.g. 1.5 becomes 1,5 and then the number 1.5.
                                dos_ilosc = pola_wiersza(2).ToString.Replace(".", ",")

                                Dim _tab_sum_ek As DataTable = Tabela_Select(_s1, _s2, _s3 & " and (INWM_KOD1 = '" + pola_wiersza(1).ToString.Trim.Replace("'", "''") + "')", _s4, False)

                                If _tab_sum_ek.Rows.Count > 0 Then

                                    txt_nazwa = _tab_sum_ek.Rows(0).Item("INWM_Nazwa")
                                    txt_cena = _tab_sum_ek.Rows(0).Item("INWM_Cena")
                                    txt_idt = CInt(_tab_sum_ek.Rows(0).Item("INWM_ID"))

                                    Dim _sd As Double = 0
                                    _sd = CDbl(dos_ilosc)


                                    ' The whole scanned quantity is booked to the first matching
                                    ' master row, even when it exceeds that row's remaining
                                    ' quantity. Name, price and INWM_ID come from the master row,
                                    ' and the returned ID is kept for txt_isp.
                                    Dim _idwe As Integer = Tabela_Insert("INWE", "INWE_INW_Kod, INWE_KOD1, INWE_Nazwa, INWE_Ilosc, INWE_Cena, INWE_Strefa, INWE_Kolektor, INWE_Osoba, INWE_Archiwalny, INWE__INWM_ID,INWE_czas , INWE_kr_kod ", Module1._Lista_Inw_KOD.ToString.Trim & ",'" & pola_wiersza(1).ToString.Trim.Replace("'", "''") & "','" & txt_nazwa.Replace("'", "''") & "'," & _sd.ToString.Trim.Replace(",", ".") & "," & txt_cena.ToString.Replace(",", ".") & ",'" & pola_wiersza(0).ToString.Trim.Replace("'", "''") & "','" & plik_nazwa(2).ToString.Trim.Replace("'", "''") & "','" & txt_osoba.Replace("'", "''") & "',0," & txt_idt & ",'" & plik_nazwa(5).ToString.Trim.Replace("'", "''") & "','" & pola_wiersza(3).Replace("'", "''") & "'", "INWE_ID", "INWE_ID", False)

                                    If txt_isp = -1 Then txt_isp = _idwe

                                    dos_ilosc = dos_ilosc - _sd

                                Else
                                    ' Znajdz pierwsza grupe na liscie towarow i zrob, ze zostanie to przypisane do niej
                                    txt_nazwa = "Brak EAN na liście master! (Możliwa nadwyżka!)"

                                    Dim _ilosc As Double = dos_ilosc
                                    Dim _LS1 As String = " (NOT (INWM_Archiwalny = 1))  AND (INWM_INW_Kod = " & Module1._Lista_Inw_KOD & ")"
                                    ' No master row has stock left, so this looks for the newest
                                    ' non-archived master row with this code in the inventory,
                                    ' whatever its remaining quantity. A hit books the quantity
                                    ' there with the master name and price, replacing the surplus
                                    ' label.
                                    Dim _tab_sum_ek1 As DataTable = Tabela_Select(" top (1) " & _s1, _s2, _LS1 & " and (INWM_KOD1 = '" + pola_wiersza(1).ToString.Trim.Replace("'", "''") + "')", _s4, False)

                                    If _tab_sum_ek1.Rows.Count > 0 Then

                                        txt_nazwa = _tab_sum_ek1.Rows(0).Item("INWM_Nazwa")
                                        txt_cena = _tab_sum_ek1.Rows(0).Item("INWM_Cena")
                                        txt_idt = CInt(_tab_sum_ek1.Rows(0).Item("INWM_ID"))

                                        Tabela_WykonajPolecenie("INSERT INTO INWE (INWE_INW_Kod, INWE_KOD1, INWE_Nazwa, INWE_Ilosc, INWE_Cena, INWE_Strefa, INWE_Kolektor, INWE_Osoba, INWE_Archiwalny, INWE__INWM_ID,INWE_czas, INWE_kr_kod) " &
                            " VALUES (" & Module1._Lista_Inw_KOD.ToString.Trim & ",'" & pola_wiersza(1).ToString.Trim.Replace("'", "''") & "','" & txt_nazwa.Replace("'", "''") & "'," & _ilosc.ToString.Trim.Replace(",", ".") & "," & txt_cena.ToString.Replace(",", ".") & ",'" & pola_wiersza(0).ToString.Trim.Replace("'", "''") & "','" & plik_nazwa(2).ToString.Trim.Replace("'", "''") & "','" & txt_osoba.Replace("'", "''") & "',0," & txt_idt & ",'" & plik_nazwa(5).ToString.Trim.Replace("'", "''") & "','" & pola_wiersza(3).Replace("'", "''") & "')", False)


                                        dos_ilosc = dos_ilosc - _ilosc

                                    Else

                                        ' The code is absent from this inventory's master list.
                                        ' With the registry option Sumowanie pierwszej dostawy set
                                        ' to Tak (trimmed, any case), the quantity is added onto
                                        ' the row in txt_isp when there is one. Otherwise, and
                                        ' whenever the option is off, a new row is inserted with
                                        ' the surplus name, price 0 and INWM_ID 0.
                                        If (JK_Rejestry.Rejestr_Odczytaj("Sumowanie pierwszej dostawy <Tak/Nie>").ToString.Trim.ToUpper = "TAK") Then
                                            If txt_isp <> -1 Then
                                                ' For example, if a matched line inserted row 501
                                                ' with 2, an unmatched line with 3 raises row 501 to
                                                ' 5. The next unmatched line then finds txt_isp
                                                ' reset and is inserted on its own.
                                                Tabela_WykonajPolecenie("UPDATE INWE set INWE_Ilosc = INWE_Ilosc + " + _ilosc.ToString.Trim.Replace(",", ".") + " where INWE_ID= " + CStr(txt_isp), False)
                                            Else
                                                Tabela_WykonajPolecenie("INSERT INTO INWE (INWE_INW_Kod, INWE_KOD1, INWE_Nazwa, INWE_Ilosc, INWE_Cena, INWE_Strefa, INWE_Kolektor, INWE_Osoba, INWE_Archiwalny, INWE__INWM_ID,INWE_czas, INWE_kr_kod) " &
                                " VALUES (" & Module1._Lista_Inw_KOD.ToString.Trim & ",'" & pola_wiersza(1).ToString.Trim.Replace("'", "''") & "','" & txt_nazwa.Replace("'", "''") & "'," & _ilosc.ToString.Trim.Replace(",", ".") & "," & 0 & ",'" & pola_wiersza(0).ToString.Trim.Replace("'", "''") & "','" & plik_nazwa(2).ToString.Trim.Replace("'", "''") & "','" & txt_osoba.Replace("'", "''") & "',0," & 0 & ",'" & plik_nazwa(5).ToString.Trim.Replace("'", "''") & "','" & pola_wiersza(3).Replace("'", "''") & "')", False)
                                            End If

                                        Else
                                            Tabela_WykonajPolecenie("INSERT INTO INWE (INWE_INW_Kod, INWE_KOD1, INWE_Nazwa, INWE_Ilosc, INWE_Cena, INWE_Strefa, INWE_Kolektor, INWE_Osoba, INWE_Archiwalny, INWE__INWM_ID,INWE_czas, INWE_kr_kod) " &
                            " VALUES (" & Module1._Lista_Inw_KOD.ToString.Trim & ",'" & pola_wiersza(1).ToString.Trim.Replace("'", "''") & "','" & txt_nazwa.Replace("'", "''") & "'," & _ilosc.ToString.Trim.Replace(",", ".") & "," & 0 & ",'" & pola_wiersza(0).ToString.Trim.Replace("'", "''") & "','" & plik_nazwa(2).ToString.Trim.Replace("'", "''") & "','" & txt_osoba.Replace("'", "''") & "',0," & 0 & ",'" & plik_nazwa(5).ToString.Trim.Replace("'", "''") & "','" & pola_wiersza(3).Replace("'", "''") & "')", False)

                                        End If

                                        ' Reset after every unmatched code, so a remembered row
                                        ' absorbs at most one unmatched line before a new matched
                                        ' insert is remembered.
                                        txt_isp = -1
                                    End If
                                    dos_ilosc = 0

                                End If

                            End If

                        End While
                    Catch ex As Exception
                        JK_Biblioteka_3_5.Komunikat("Czerwone", "ICO_Uwaga", "Błąd", Plik & "||" & plik_wiersz & "||" & ex.Message, "", "ICO_OK", "", "", True)
                    End Try

                    ' Runs after success or a caught error. It restores the status text saved
                    ' before this file and hides the progress window before the next file starts.
                    plik_stream.Close()
                    plik_stream = Nothing
                    Module1._status.Label.Text = txt_statusbar
                    JK_Progres_Ukryj(Module1._status)
                Next
            End If
        End If
    End Sub

End Module
