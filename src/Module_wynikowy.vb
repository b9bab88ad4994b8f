' Exports the results of one stock count, identified by the shared _Lista_Inw_KOD, as a text file
' in the layout the configured master-data source expects. Zapisz_Wynikowy reads that setting and
' calls one writer. Each writer reads the count's scan rows (INWE) whose Archiwalny flag is not 1
' through Tabela_Select; several also read master rows (INWM). It then formats one line per code
' or batch and writes it to a timestamped file in the folder read from JK_Rejestry. The file
' writers follow one sequence: save the _status label text, show progress over Form1, write the
' lines, close the file, restore the label, hide progress, call Odswiez_DGV_Inwent and report the
' path. zapisz_wynikowy_wydruk and zapisz_wynikowy_DrataNix also build the work tables INWW and
' INWW2 with SQL commands, clearing them first so only the current run's rows remain.
Imports JK_Biblioteka_3_5

Module Module_wynikowy
    ''' <summary>
    ''' Chooses the writer by exact match of the trimmed master-type setting from Odczytaj_INWC. A
    ''' value that matches no Case writes no file and shows no message.
    ''' </summary>
    Sub Zapisz_Wynikowy()
        Select Case Odczytaj_INWC("Rodzaj danych MASTER").ToString.Trim

            Case "Plik RP...."

                zapisz_wynikowy_ZALRODEX()

            Case "Plik plu.dat", "Plik TXT (Greenpoint)"

                zapisz_wynikowy_GREEN()

            Case "Plik stock.txt"

                zapisz_wynikowy_CALVIRIX()

            Case "Plik towarowy TXT (Etos)", "Plik stanów TXT (Etos)"

                zapisz_wynikowy_ETOS()

            Case "Plik stanów TXT (EuroApteka)"

                zapisz_wynikowy_DrataNix()


            Case "Piotr i Paweł"

                zapisz_wynikowy_Piotr_i_Pawel()

            Case "Plik towarowy (Smyk)"

                zapisz_wynikowy_Smyk()

            Case "Plik towarowy (ProfiLab)"

                zapisz_wynikowy_TalviNex()

            Case "Plik towarowy (Szachownica)"

                zapisz_wynikowy_Szachownica()

            Case "Plik towarowy (Prima Moda)"

                zapisz_wynikowy_LorveNex()

            Case "Plik towarowy (EWTEX)"

                zapisz_wynikowy_LANMETRO()

        End Select

    End Sub


    ''' <summary>
    ''' Fills INWW with each scanned code's total spread over its master rows, newest INWM_DATA
    ''' first, without writing a file. Each master row with a positive quantity takes as much as it
    ''' holds until the scan total is used up. Any scan left over after all rows is added to the
    ''' newest row.
    ''' </summary>
    Sub zapisz_wynikowy_wydruk()

        ' DoEvents processes pending window messages, so the progress form and its label are
        ' painted before the long query loop starts.
        Call JK_Progres_Pokaz_Center_Form(Form1, _status)
        _status.Label.Text = "Zapis danych pomocniczych ..."
        My.Application.DoEvents()


        ' INWW is emptied first because the rows below are only inserted or updated. The closing
        ' UPDATE matches by INWW_IDKZAK alone, so leftover rows from an earlier run would be hit
        ' as well.
        Call Tabela_WykonajPolecenie("Delete from INWW", False)


        Dim mindc, DC As Double
        mindc = 0
        DC = 0
        Dim licz1 As Integer = 0
        Dim licz2 As Integer = 0
        Dim licz3 As Integer = 0

        Dim i, i1 As System.Data.DataRow
        Dim dt, dt1 As DataTable
        ' One row per scanned code with the sum of its non-archived scans in the current count.
        ' INWE_INW_Kod in the GROUP BY adds no extra rows, because the filter fixes it to one
        ' value.
        dt = Tabela_Select("INWE_KOD1, SUM(INWE_Ilosc) AS INWE_Ilosc", "INWE", _
                           "(NOT (INWE_Archiwalny = 1)) AND (INWE_INW_Kod = " & _Lista_Inw_KOD & ") GROUP BY INWE_KOD1, INWE_INW_Kod", "", False)

        licz2 = dt.Rows.Count

        For Each i In dt.Rows
            licz1 = licz1 + 1
            licz3 = licz3 + 1
            ' licz3 resets after reaching 12, so the label text and DoEvents run once per 12 codes
            ' rather than once per code.
            If licz3 > 11 Then
                _status.Label.Text = "Zapis danych pomocniczych (" & licz1 & " z " & licz2 & ")"
                My.Application.DoEvents()
                licz3 = 0
            End If
            ' DC is the amount already given out for this code, and mindc is the first, newest
            ' row's share. Both restart for each code.
            DC = 0
            mindc = 0
            ' Only positive master quantities of the code take part, newest first. Apostrophes are
            ' doubled so that a code containing one stays inside the N'…' literal.
            dt1 = Tabela_Select("INWM__ID, INWM_Ilosc", "INWM", "(INWM_Ilosc > 0) and (INWM_KOD1 = N'" & i("INWE_KOD1").ToString.Replace("'", "''") & "') AND (INWM_INW_Kod = " & _Lista_Inw_KOD & ") AND (NOT (INWM_Archiwalny = 1))", "INWM_DATA DESC", False)


            If dt1.Rows.Count > 0 Then
                For Each i1 In dt1.Rows

                    ' mindc keeps the first non-zero share. If the scan total is 0, every share is
                    ' 0 and mindc stays 0.
                    If mindc = 0 Then mindc = JK_MIN(i("INWE_Ilosc") - DC, i1("INWM_Ilosc"))
                    ' Each master row gets min(remaining scan, its quantity). The value is turned
                    ' into text and commas are replaced with dots, so the SQL literal still parses
                    ' under a culture that writes a decimal comma. Once the scan is spent, the
                    ' remaining rows are inserted with 0. Example: a scan of 2 over rows of 4 and
                    ' 3 inserts 2 and 0.
                    Call Tabela_WykonajPolecenie(" INSERT INTO INWW ( INWW_IDKZAK, INWW_ILFAKT) VALUES (" & i1("INWM__ID") & "," & JK_MIN(i("INWE_Ilosc") - DC, i1("INWM_Ilosc")).ToString.Replace(",", ".") & ")", False)

                    DC = DC + JK_MIN(i("INWE_Ilosc") - DC, i1("INWM_Ilosc"))


                Next

                ' Surplus beyond all positive master rows goes to the newest row, dt1.Rows(0)
                ' under the DESC sort. Its INWW row is rewritten as its first share plus the
                ' surplus, with three decimals. Example: a scan of 10 over rows of 4 and 3 inserts
                ' 4 and 3, leaving 3, so the newest row becomes 4 + 3 = 7.
                If (i("INWE_Ilosc") - DC > 0) Then
                    Call Tabela_WykonajPolecenie(" update INWW " & _
                            " set INWW_ILFAKT = " + Format(mindc + (i("INWE_Ilosc") - DC), "#########0.000").ToString.Replace(",", ".") & _
                            " where INWW_IDKZAK = " & dt1.Rows(0)("INWM__ID"), False)
                End If
            Else

                ' With no positive master row, the newest master row of the code takes the whole
                ' scan, whatever its own quantity. A code absent from the master adds nothing to
                ' INWW.
                dt1 = Tabela_Select("top (1)   INWM__ID, INWM_Ilosc", "INWM", "  (INWM_KOD1 = N'" & i("INWE_KOD1").ToString.Replace("'", "''") & "') AND (INWM_INW_Kod = " & _Lista_Inw_KOD & ") AND (NOT (INWM_Archiwalny = 1))", "INWM_DATA DESC", False)

                If dt1.Rows.Count > 0 Then
                    Call Tabela_WykonajPolecenie("   INSERT INTO INWW ( INWW_IDKZAK, INWW_ILFAKT) VALUES (" & dt1.Rows(0)("INWM__ID") & "," & Format(i("INWE_Ilosc"), "#########0.000").ToString.Replace(",", ".") & ")", False)
                End If

            End If
        Next

        ' Unlike the file writers, this leaves the last progress text on the _status label and
        ' shows no result message.
        Call JK_Progres_Ukryj(_status)
    End Sub

    ''' <summary>
    ''' Writes an SQL script that upserts one BUFR row per master delivery, plus a companion
    ''' _kontrolny.txt file holding the same statements annotated with the reason for each value. In
    ''' each row, IDTOWR comes from INWM__ID_TOWARU_wynik, IDKZAK from INWM__ID, ILFAKT is the
    ''' counted share and ILEWID is the master quantity. Each code's scan total is spread over its
    ''' positive master rows newest first, as in zapisz_wynikowy_wydruk. Shares stop once the amount
    ''' given out reaches the code's master total.
    ''' </summary>
    Sub zapisz_wynikowy_ZALRODEX()

        ' The label text is saved here and restored at the end, after the progress messages have
        ' overwritten it.
        Dim st_zap_tmp As String = _status.Label.Text

        _status.Label.Text = "Eksport zapisów inwentaryzacji..."
        Call JK_Progres_Pokaz_Center_Form(Form1, _status)


        Dim a As String = ""
        Dim a_kontrolny As String = ""
        ' The file name carries the count code and a timestamp to the second. StreamWriter(path)
        ' overwrites an existing file, so two exports of one count within the same second end up
        ' in one file.
        Dim sciezka_pliku As String = JK_LastChar(JK_Rejestry.Rejestr_Odczytaj("Ścieżka do folderu plików wynikowych inwentaryzacji"), "\")
        Dim czas_pliku As String = Format(Now, "yyyyMMdd_HHmmss")
        ' Both writers use StreamWriter's default UTF-8 encoding without a byte order mark. The
        ' control file shares the main file's name with _kontrolny added.
        Dim StreamWriter9 As New System.IO.StreamWriter(sciezka_pliku & "Inw_" & _Lista_Inw_KOD & "_" & czas_pliku & ".txt")
        Dim StreamWriter9_kontrolny As New System.IO.StreamWriter(sciezka_pliku & "Inw_" & _Lista_Inw_KOD & "_" & czas_pliku & "_kontrolny.txt")

        ' wersja
        StreamWriter9_kontrolny.WriteLine(Form1.Text)
        StreamWriter9_kontrolny.WriteLine("")

        ' The value "1" selects T-SQL IF EXISTS … UPDATE … ELSE INSERT blocks. Any other value,
        ' including an empty one, selects Firebird UPDATE OR INSERT … MATCHING (IDTOWR, IDKZAK).
        ' In both forms, a later statement for the same pair overwrites an earlier one when the
        ' script runs in order.
        Dim pli_wynik As String = JK_Rejestry.Rejestr_Odczytaj("Plik wynikowy: 1 - MsSQL, 2 - Firebird").ToString.Trim

        Dim dt, dt1 As DataTable
        Dim i, i1 As DataRow
        Dim ilosc_skan_sum, ilosc_skan_w, il_dop As Double
        il_dop = 0
        ilosc_skan_sum = 0
        ilosc_skan_w = 0
        ' For each scanned code, ilosc_sum_master is the sum of all non-archived master quantities
        ' for the same code and count, zero and negative ones included. It is 0 when there are
        ' none.
        dt = Tabela_Select("INWE_KOD1, SUM(INWE_Ilosc) AS INWE_Ilosc, ISNULL  ((SELECT     SUM(INWM_Ilosc) AS Expr2 FROM         INWM " & _
                                        " WHERE     (INWM_KOD1 = INWE.INWE_KOD1) AND (INWM_INW_Kod = INWE.INWE_INW_Kod) AND (NOT (INWM_Archiwalny = 1))), 0) AS ilosc_sum_master", "INWE", _
                                        "(NOT (INWE_Archiwalny = 1)) AND (INWE_INW_Kod = " & _Lista_Inw_KOD & ") GROUP BY INWE_KOD1, INWE_INW_Kod", "", False)

        For Each i In dt.Rows

            _status.Label.Text = "Eksport zapisów inwentaryzacji (EAN:" & i("INWE_KOD1") & ")"
            _status.Label.Refresh()
            My.Application.DoEvents()


            ' The three running values restart for each code. ilosc_skan_w is the current share,
            ' ilosc_skan_sum is what has been given out, and il_dop is the newest delivery's
            ' share.
            ilosc_skan_w = 0
            ilosc_skan_sum = 0
            il_dop = 0

            ' Each code opens a commented block in the control file; the main file has no
            ' separators.
            StreamWriter9_kontrolny.WriteLine(vbCrLf & " /* EAN: " & i("INWE_KOD1") & " */")

            Dim dta = ""

            dt1 = Tabela_Select("*", "INWM", "(INWM_Ilosc > 0) and (INWM_KOD1 = N'" & i("INWE_KOD1").ToString.Replace("'", "''") & "') AND (INWM_INW_Kod = " & _Lista_Inw_KOD & ") AND (NOT (INWM_Archiwalny = 1))", "INWM_DATA DESC", False)


            If dt1.Rows.Count > 0 Then
                For Each i1 In dt1.Rows

                    ' Shares continue only while the amount given out is below the master total;
                    ' after that, rows fall to the zeroing branch. Example: a scan of 5 over rows
                    ' of 4 and 3 (master total 7) gives 4, then min(1, 3) = 1, and the second
                    ' control line is marked as reduced.
                    If ilosc_skan_sum < i("ilosc_sum_master") Then

                        ' The share is the smaller of the unassigned scan and the row's quantity,
                        ' itself capped at the scan total. It can be 0 when the scan is used up
                        ' before the master total is reached.
                        ilosc_skan_w = JK_MIN(i("INWE_Ilosc") - ilosc_skan_sum, JK_MIN(i("INWE_Ilosc"), i1("INWM_Ilosc")))
                        ' il_dop holds the first share, which is the newest delivery's, for the
                        ' surplus rewrite below.
                        If il_dop = 0 Then il_dop = ilosc_skan_w

                        If pli_wynik = "1" Then


                            ' In these statements ILFAKT gets the share with any decimal comma
                            ' turned into a dot, ILEWID gets the master quantity with four
                            ' decimals, and ID_MAGC is the literal 1.
                            dta = "if exists(select * from BUFR where IDTOWR=" & i1("INWM__ID_TOWARU_wynik") & " and IDKZAK=" & i1("INWM__ID") & ")" & vbCrLf
                            dta = dta & "   UPDATE BUFR SET ILFAKT=" & ilosc_skan_w.ToString.Replace(",", ".") & " where IDTOWR=" & i1("INWM__ID_TOWARU_wynik") & " and IDKZAK=" & i1("INWM__ID") & ";" & vbCrLf
                            dta = dta & "Else" & vbCrLf
                            dta = dta & "   INSERT INTO BUFR (IDTOWR, IDKZAK, ILFAKT, ILEWID,ID_MAGC) VALUES (" & i1("INWM__ID_TOWARU_wynik") & "," & i1("INWM__ID") & "," & ilosc_skan_w.ToString.Replace(",", ".") & "," & Format(i1("INWM_Ilosc"), "#########0.0000").Replace(",", ".") & ",1);"

                        Else
                            dta = "  UPDATE OR INSERT INTO BUFR (IDTOWR, IDKZAK, ILFAKT, ILEWID,ID_MAGC) VALUES (" & i1("INWM__ID_TOWARU_wynik") & "," & i1("INWM__ID") & "," & ilosc_skan_w.ToString.Replace(",", ".") & "," & Format(i1("INWM_Ilosc"), "#########0.0000").Replace(",", ".") & ",1) MATCHING (IDTOWR, IDKZAK);"

                        End If


                        StreamWriter9.WriteLine(dta)

                        ' The control copy notes a reduction whenever the unassigned scan was
                        ' below what this row could take, meaning the row got less than its own
                        ' quantity.
                        a = dta & IIf(i("INWE_Ilosc") - ilosc_skan_sum < JK_MIN(i("INWE_Ilosc"), i1("INWM_Ilosc")), " /* Zmniejszenie bo nie było zeskanowanej takiej ilości (łączna zeskanowana: " & i("INWE_Ilosc") & ") */", "")
                        StreamWriter9_kontrolny.WriteLine(a)

                        ilosc_skan_sum = ilosc_skan_sum + ilosc_skan_w
                    Else
                        ' jeżeli sa juz pozycje po 0 to zapsuj tylko wtedy gdy bylo cos wczesniej
                        If pli_wynik = "1" Then

                            ' Rows past the master total are written with ILFAKT 0 but keep their
                            ' master quantity in ILEWID.
                            dta = "if exists(select * from BUFR where IDTOWR=" & i1("INWM__ID_TOWARU_wynik") & " and IDKZAK=" & i1("INWM__ID") & ")" & vbCrLf
                            dta = dta & "   UPDATE BUFR SET ILFAKT=" & 0 & " where IDTOWR=" & i1("INWM__ID_TOWARU_wynik") & " and IDKZAK=" & i1("INWM__ID") & ";" & vbCrLf
                            dta = dta & "Else" & vbCrLf
                            dta = dta & "   INSERT INTO BUFR (IDTOWR, IDKZAK, ILFAKT, ILEWID,ID_MAGC) VALUES (" & i1("INWM__ID_TOWARU_wynik") & "," & i1("INWM__ID") & "," & 0 & "," & Format(i1("INWM_Ilosc"), "#########0.0000").Replace(",", ".") & ",1);"

                        Else
                            dta = "  UPDATE OR INSERT INTO BUFR (IDTOWR, IDKZAK, ILFAKT, ILEWID,ID_MAGC) VALUES (" & i1("INWM__ID_TOWARU_wynik") & "," & i1("INWM__ID") & "," & 0 & "," & Format(i1("INWM_Ilosc"), "#########0.0000").Replace(",", ".") & ",1) MATCHING (IDTOWR, IDKZAK);"

                        End If

                        StreamWriter9.WriteLine(dta)
                        a = dta & " /* Zerowanie, bo nie było skanów */"
                        StreamWriter9_kontrolny.WriteLine(a)
                    End If
                Next

                ' Scan left over after all shares is added to the newest delivery as il_dop plus
                ' the surplus, and its statement overwrites the earlier one for that delivery.
                ' Example: a scan of 10 over rows of 4 and 3 gives 4 and 3, then rewrites the
                ' newest as 4 + 3 = 7.
                If i("INWE_Ilosc") - ilosc_skan_sum > 0 Then

                    If dt1.Rows.Count > 0 Then
                        If pli_wynik = "1" Then

                            dta = "if exists(select * from BUFR where IDTOWR=" & Format(dt1.Rows(0)("INWM__ID_TOWARU_wynik"), "##########") & " and IDKZAK=" & Format(dt1.Rows(0)("INWM__ID"), "##########") & ")" & vbCrLf
                            dta = dta & "   UPDATE BUFR SET ILFAKT=" & Format(il_dop + (i("INWE_Ilosc") - ilosc_skan_sum), "#########0.0000").ToString.Replace(",", ".") & " where IDTOWR=" & Format(dt1.Rows(0)("INWM__ID_TOWARU_wynik"), "##########") & " and IDKZAK=" & Format(dt1.Rows(0)("INWM__ID"), "##########") & ";" & vbCrLf
                            dta = dta & "Else" & vbCrLf
                            dta = dta & "   INSERT INTO BUFR (IDTOWR, IDKZAK, ILFAKT, ILEWID,ID_MAGC) VALUES (" & Format(dt1.Rows(0)("INWM__ID_TOWARU_wynik"), "##########") & "," & Format(dt1.Rows(0)("INWM__ID"), "##########") & "," & Format(il_dop + (i("INWE_Ilosc") - ilosc_skan_sum), "#########0.0000").ToString.Replace(",", ".") & "," & Format(dt1.Rows(0)("INWM_Ilosc"), "#########0.0000").Replace(",", ".") & ",1);"
                        Else
                            dta = "  UPDATE OR INSERT INTO BUFR (IDTOWR, IDKZAK, ILFAKT, ILEWID,ID_MAGC) VALUES (" & Format(dt1.Rows(0)("INWM__ID_TOWARU_wynik"), "##########") & "," & Format(dt1.Rows(0)("INWM__ID"), "##########") & "," & Format(il_dop + (i("INWE_Ilosc") - ilosc_skan_sum), "#########0.0000").ToString.Replace(",", ".") & "," & Format(dt1.Rows(0)("INWM_Ilosc"), "#########0.0000").Replace(",", ".") & ",1) MATCHING (IDTOWR, IDKZAK);"

                        End If

                        StreamWriter9.WriteLine(dta)
                        ' The control line records both parts of the new value: the first share
                        ' and the added surplus.
                        a = dta & " /* Dopisanie (akualizacja) do najnowszej dostawy (pierwsza dostaw: " & il_dop & " dodaję: " & i("INWE_Ilosc") - ilosc_skan_sum & ") */"
                        StreamWriter9_kontrolny.WriteLine(a)
                    Else
                        Call Form_Komunikat_Module.Komunikat("Czerwone", "ICO_Uwaga", "Błąd", "Brak pozycji EAN (" & i("INWE_KOD1") & ") w master!", "", "ICO_OK", "", "", True)
                    End If


                End If

            Else

                ' With no positive master row, the newest master row of the code takes the whole
                ' scan total as ILFAKT, whatever its own quantity.
                dt1 = Tabela_Select("top (1) * ", "INWM", "  (INWM_KOD1 = N'" & i("INWE_KOD1").ToString.Replace("'", "''") & "') AND (INWM_INW_Kod = " & _Lista_Inw_KOD & ") AND (NOT (INWM_Archiwalny = 1))", "INWM_DATA DESC", False)

                If dt1.Rows.Count > 0 Then
                    If pli_wynik = "1" Then

                        dta = "if exists(select * from BUFR where IDTOWR=" & Format(dt1.Rows(0)("INWM__ID_TOWARU_wynik"), "##########") & " and IDKZAK=" & Format(dt1.Rows(0)("INWM__ID"), "##########") & ")" & vbCrLf
                        dta = dta & "   UPDATE BUFR SET ILFAKT=" & Format(i("INWE_Ilosc"), "#########0.0000").ToString.Replace(",", ".") & " where IDTOWR=" & Format(dt1.Rows(0)("INWM__ID_TOWARU_wynik"), "##########") & " and IDKZAK=" & Format(dt1.Rows(0)("INWM__ID"), "##########") & ";" & vbCrLf
                        dta = dta & "Else" & vbCrLf
                        dta = dta & "   INSERT INTO BUFR (IDTOWR, IDKZAK, ILFAKT, ILEWID,ID_MAGC) VALUES (" & Format(dt1.Rows(0)("INWM__ID_TOWARU_wynik"), "##########") & "," & Format(dt1.Rows(0)("INWM__ID"), "##########") & "," & Format(i("INWE_Ilosc"), "#########0.0000").ToString.Replace(",", ".") & "," & Format(dt1.Rows(0)("INWM_Ilosc"), "#########0.0000").Replace(",", ".") & ",1);"

                    Else
                        dta = "  UPDATE OR INSERT INTO BUFR (IDTOWR, IDKZAK, ILFAKT, ILEWID,ID_MAGC) VALUES (" & Format(dt1.Rows(0)("INWM__ID_TOWARU_wynik"), "##########") & "," & Format(dt1.Rows(0)("INWM__ID"), "##########") & "," & Format(i("INWE_Ilosc"), "#########0.0000").ToString.Replace(",", ".") & "," & Format(dt1.Rows(0)("INWM_Ilosc"), "#########0.0000").Replace(",", ".") & ",1) MATCHING (IDTOWR, IDKZAK);"

                    End If

                    StreamWriter9.WriteLine(dta)
                    a = dta & " /* Dodatkowy zapis bo w masterze było 0 ale był skan */"

                    ' The control file gets this line unless both the master and the scan
                    ' quantities are 0. The main file gets the statement in every case.
                    If dt1.Rows(0)("INWM_Ilosc") <> 0 Or (i("INWE_Ilosc") <> 0 And dt1.Rows(0)("INWM_Ilosc") = 0) Then
                        StreamWriter9_kontrolny.WriteLine(a)
                    End If


                Else

                    ' A scanned code with no non-archived master row produces only this message,
                    ' once per such code, and nothing in either file.
                    Call Form_Komunikat_Module.Komunikat("Czerwone", "ICO_Uwaga", "Błąd", "Brak pozycji EAN (" & i("INWE_KOD1") & ") w master!", "", "ICO_OK", "", "", True)

                End If


            End If


            ' Both files are flushed after each code, so the lines of finished codes are on disk
            ' even if a later step throws.
            StreamWriter9.Flush()
            StreamWriter9_kontrolny.Flush()
        Next

        StreamWriter9.Flush()
        StreamWriter9_kontrolny.Flush()

        StreamWriter9.Close()
        StreamWriter9_kontrolny.Close()

        StreamWriter9 = Nothing
        StreamWriter9_kontrolny = Nothing

        _status.Label.Text = st_zap_tmp
        Call JK_Progres_Ukryj(_status)
        Call Odswiez_DGV_Inwent(Form1)
        ' The message names only the main file; the control file sits beside it with _kontrolny
        ' added to the name.
        Call Form_Komunikat_Module.Komunikat("Zielone", "ICO_Informacja", "Uwaga!", "Plik został zapisany w:||" & sciezka_pliku & "Inw_" & _Lista_Inw_KOD & "_" & czas_pliku & ".txt", "", "ICO_OK", "", "", True)

    End Sub

    ''' <summary>
    ''' Writes one line per scanned code as code.000000,quantity, using the summed non-archived
    ''' scans of the count. Master data is not read, and codes whose total is zero are written too.
    ''' Example: code 123 with scans of 1.5 and 2 gives 123.000000,3.5000.
    ''' </summary>
    Sub zapisz_wynikowy_GREEN()

        Dim st_zap_tmp As String = _status.Label.Text

        _status.Label.Text = "Eksport zapisów inwentaryzacji..."
        Call JK_Progres_Pokaz_Center_Form(Form1, _status)


        Dim a As String
        a = ""
        Dim dt As DataTable
        Dim i As DataRow
        Dim sciezka_pliku As String = JK_LastChar(JK_Rejestry.Rejestr_Odczytaj("Ścieżka do folderu plików wynikowych inwentaryzacji"), "\")
        Dim czas_pliku As String = Format(Now, "yyyyMMdd_HHmmss")
        Dim StreamWriter9 As New System.IO.StreamWriter(sciezka_pliku & "Inw_" & _Lista_Inw_KOD & "_" & czas_pliku & ".fpp")
        dt = Tabela_Select("INWE_KOD1, SUM(INWE_Ilosc) AS INWE_Ilosc", "INWE", "(NOT (INWE_Archiwalny = 1)) AND (INWE_INW_Kod = " & _Lista_Inw_KOD & ") GROUP BY INWE_KOD1, INWE_INW_Kod", "", False)

        For Each i In dt.Rows

            _status.Label.Text = "Eksport zapisów inwentaryzacji (EAN:" & i("INWE_KOD1") & ")"
            _status.Label.Refresh()
            My.Application.DoEvents()

            ' The code is trimmed before the fixed .000000 suffix is added. The quantity keeps
            ' four decimals with a dot, whatever the system culture.
            a = i("INWE_KOD1").ToString.Trim & ".000000," & Format(i("INWE_Ilosc"), "#########0.0000").Replace(",", ".")
            StreamWriter9.WriteLine(a)


        Next

        StreamWriter9.Flush()

        StreamWriter9.Close()

        StreamWriter9 = Nothing
        _status.Label.Text = st_zap_tmp
        Call JK_Progres_Ukryj(_status)
        Call Odswiez_DGV_Inwent(Form1)
        Call Form_Komunikat_Module.Komunikat("Zielone", "ICO_Informacja", "Uwaga!", "Plik został zapisany w:||" & sciezka_pliku & "Inw_" & _Lista_Inw_KOD & "_" & czas_pliku & ".fpp", "", "ICO_OK", "", "", True)

    End Sub

    ''' <summary>
    ''' Writes store;code;difference for each master code whose scan total differs from its master
    ''' quantity, so unchanged codes are left out. The difference is scan minus master, printed as a
    ''' whole number. Example: store 7, code ABC, master 5 and scan 3 give 7;ABC;-2.
    ''' </summary>
    Sub zapisz_wynikowy_CALVIRIX()

        Dim st_zap_tmp As String = _status.Label.Text

        _status.Label.Text = "Eksport zapisów inwentaryzacji..."
        Call JK_Progres_Pokaz_Center_Form(Form1, _status)


        Dim a As String
        a = ""
        Dim moj_select, moj_from, moj_where As String
        Dim dt As DataTable
        Dim i As DataRow
        Dim sciezka_pliku As String = JK_LastChar(JK_Rejestry.Rejestr_Odczytaj("Ścieżka do folderu plików wynikowych inwentaryzacji"), "\")
        Dim czas_pliku As String = Format(Now, "yyyyMMdd_HHmmss")
        Dim StreamWriter9 As New System.IO.StreamWriter(sciezka_pliku & "Inw_" & _Lista_Inw_KOD & "_" & czas_pliku & ".txt")

        ' The right join from INWM lists every master code of the count, with a scan of 0 when
        ' never scanned or when all its scans are deleted. Scanned codes missing from the master
        ' are not exported. MIN takes the smallest quantity when a code has several master rows,
        ' and the scan sum, repeated once per master row by the join, is divided by their count.
        moj_select = "isnull(SUM(INWE.INWE_Ilosc),0) / COUNT(DISTINCT INWM.INWM_ID) AS INWE_Ilosc, MIN(INWM.INWM__ID_TOWARU_wynik) AS INWM__ID_TOWARU_wynik, INWM.INWM_KOD1, MIN(INWM.INWM_Ilosc) AS INWM_Ilosc"
        moj_from = "INWE RIGHT OUTER JOIN INWM ON INWE.INWE_INW_Kod = INWM.INWM_INW_Kod AND INWE.INWE_KOD1 = INWM.INWM_KOD1 AND INWE.INWE_Archiwalny = 0"
        ' INWE_Archiwalny IS NULL keeps the master codes that have no active scan row after the
        ' outer join.
        moj_where = "(INWM.INWM_INW_Kod = " & _Lista_Inw_KOD & ") AND (NOT (INWM.INWM_Archiwalny = 1)) AND (INWE.INWE_Archiwalny IS NULL OR INWE.INWE_Archiwalny = 0) GROUP BY INWM.INWM_KOD1"
        dt = Tabela_Select(moj_select, moj_from, moj_where, "", False)


        ' The store number from JK_Rejestry is converted to Integer. A value that cannot be
        ' converted throws here, after the output file has been created but before any line is
        ' written.
        Dim ter_mag As Integer = JK_Rejestry.Rejestr_Odczytaj("Numer sklepu CALVIRIX")

        For Each i In dt.Rows
            ' The filter tests the exact difference, but the line prints it rounded, so a
            ' difference of 0.4 passes and is written as 0.
            If i("INWE_Ilosc") - i("INWM_Ilosc") <> 0 Then

                _status.Label.Text = "Eksport zapisów inwentaryzacji (EAN:" & i("INWM_KOD1") & ")"
                _status.Label.Refresh()
                My.Application.DoEvents()

                a = ter_mag & ";" & i("INWM_KOD1").ToString.Trim & ";" & Format(i("INWE_Ilosc") - i("INWM_Ilosc"), "#########0")

                StreamWriter9.WriteLine(a)
            End If
        Next
        StreamWriter9.Flush()
        StreamWriter9.Close()
        StreamWriter9 = Nothing
        _status.Label.Text = st_zap_tmp
        Call JK_Progres_Ukryj(_status)
        Call Odswiez_DGV_Inwent(Form1)
        Call Form_Komunikat_Module.Komunikat("Zielone", "ICO_Informacja", "Uwaga!", "Plik został zapisany w:||" & sciezka_pliku & "Inw_" & _Lista_Inw_KOD & "_" & czas_pliku & ".txt", "", "ICO_OK", "", "", True)

    End Sub

    ''' <summary>
    ''' Uses the same selection and filter as zapisz_wynikowy_CALVIRIX, but each line is
    ''' code,difference: comma-separated and without a store number. Example: master 5 and scan 8
    ''' give ABC,3.
    ''' </summary>
    Sub zapisz_wynikowy_ETOS()

        Dim st_zap_tmp As String = _status.Label.Text

        _status.Label.Text = "Eksport zapisów inwentaryzacji..."
        Call JK_Progres_Pokaz_Center_Form(Form1, _status)


        Dim a As String
        a = ""
        Dim moj_select, moj_from, moj_where As String
        Dim dt As DataTable
        Dim i As DataRow
        Dim sciezka_pliku As String = JK_LastChar(JK_Rejestry.Rejestr_Odczytaj("Ścieżka do folderu plików wynikowych inwentaryzacji"), "\")
        Dim czas_pliku As String = Format(Now, "yyyyMMdd_HHmmss")
        Dim StreamWriter9 As New System.IO.StreamWriter(sciezka_pliku & "Inw_" & _Lista_Inw_KOD & "_" & czas_pliku & ".txt")

        ' A master code that was never scanned has a scan total of 0 here, so its line carries
        ' minus its master quantity: master 5 gives ABC,-5.
        moj_select = "isnull(SUM(INWE.INWE_Ilosc),0) / COUNT(DISTINCT INWM.INWM_ID) AS INWE_Ilosc, MIN(INWM.INWM__ID_TOWARU_wynik) AS INWM__ID_TOWARU_wynik, INWM.INWM_KOD1, MIN(INWM.INWM_Ilosc) AS INWM_Ilosc"
        moj_from = "INWE RIGHT OUTER JOIN INWM ON INWE.INWE_INW_Kod = INWM.INWM_INW_Kod AND INWE.INWE_KOD1 = INWM.INWM_KOD1 AND INWE.INWE_Archiwalny = 0"
        moj_where = "(INWM.INWM_INW_Kod = " & _Lista_Inw_KOD & ") AND (NOT (INWM.INWM_Archiwalny = 1)) AND (INWE.INWE_Archiwalny IS NULL OR INWE.INWE_Archiwalny = 0) GROUP BY INWM.INWM_KOD1"
        dt = Tabela_Select(moj_select, moj_from, moj_where, "", False)


        For Each i In dt.Rows

            If i("INWE_Ilosc") - i("INWM_Ilosc") <> 0 Then

                _status.Label.Text = "Eksport zapisów inwentaryzacji (EAN:" & i("INWM_KOD1") & ")"
                _status.Label.Refresh()
                My.Application.DoEvents()

                a = i("INWM_KOD1").ToString.Trim & "," & Format(i("INWE_Ilosc") - i("INWM_Ilosc"), "#########0")

                StreamWriter9.WriteLine(a)
            End If
        Next
        StreamWriter9.Flush()
        StreamWriter9.Close()
        StreamWriter9 = Nothing
        _status.Label.Text = st_zap_tmp
        Call JK_Progres_Ukryj(_status)
        Call Odswiez_DGV_Inwent(Form1)
        Call Form_Komunikat_Module.Komunikat("Zielone", "ICO_Informacja", "Uwaga!", "Plik został zapisany w:||" & sciezka_pliku & "Inw_" & _Lista_Inw_KOD & "_" & czas_pliku & ".txt", "", "ICO_OK", "", "", True)

    End Sub

    Sub zapisz_wynikowy_DrataNixx()


    End Sub

    ''' <summary>
    ''' Writes batch,whole,fraction lines for every batch (INWE_KOD2 or INWM_KOD2) whose scanned and
    ''' master quantities differ. The difference, scan minus master, is split into a whole part and
    ''' a fractional part converted to pieces with INWM_Ilosc_OPK. Both parts go into INWW2 first:
    ''' scanned batches in one pass, and master batches without a non-archived scan in a second. The
    ''' file is then written from INWW2.
    ''' </summary>
    Sub zapisz_wynikowy_DrataNix()
        Dim moj_select, moj_from, moj_where As String
        Dim DC As Double

        Dim st_zap_tmp As String = _status.Label.Text

        _status.Label.Text = "Eksport zapisów inwentaryzacji..."
        Call JK_Progres_Pokaz_Center_Form(Form1, _status)


        ' INWW2 is cleared first because the second pass depends on it holding only this run's
        ' batches. Its NOT EXISTS test looks up INWW2_Partia without any count code.
        Call Tabela_WykonajPolecenie("Delete from INWW2", False)

        Dim dt As DataTable
        Dim i, i1 As DataRow
        Dim a As String = ""
        Dim sciezka_pliku As String = JK_LastChar(JK_Rejestry.Rejestr_Odczytaj("Ścieżka do folderu plików wynikowych inwentaryzacji"), "\")
        Dim sciezka_pliku_STRING As String = "Inw_" & _Lista_Inw_KOD & "_" & Format(Now, "yyyyMMdd_HHmmss") & ".txt"
        Dim StreamWriter10 As New System.IO.StreamWriter(sciezka_pliku & sciezka_pliku_STRING)


        DC = 0
        Dim w As Integer = 0
        Dim mindc As Double = 0
        Dim id_to_wyn As Integer = 0
        Dim PoborIlosciDoWynikowego As Double = 0

        ' INWM_Ilosc_OPK falls back to 1 when no master row matches, so the remainder is then
        ' taken as pieces unchanged. A missing master quantity counts as 0. The scan sum, repeated
        ' once per master row of the batch by the join, is divided by their count.
        moj_select = "MIN(ISNULL(INWM.INWM_Ilosc, 0)) AS INWM_Ilosc, SUM(INWE.INWE_Ilosc) / ISNULL(NULLIF(COUNT(DISTINCT INWM.INWM_ID), 0), 1) AS INWE_Ilosc, INWE.INWE_KOD2, ISNULL(MIN(INWM.INWM_Ilosc_OPK), 1)  AS INWM_Ilosc_OPK"
        moj_from = "INWM RIGHT OUTER JOIN INWE ON INWM.INWM_KOD2 = INWE.INWE_KOD2 AND INWM.INWM_INW_Kod = INWE.INWE_INW_Kod AND INWM.INWM_Archiwalny = 0"
        moj_where = "(NOT (INWE.INWE_Archiwalny = 1) OR INWE.INWE_Archiwalny IS NULL) AND (INWE.INWE_INW_Kod = " & _Lista_Inw_KOD & ") AND (NOT (INWM.INWM_Archiwalny = 1) OR INWM.INWM_Archiwalny IS NULL) GROUP BY INWE.INWE_KOD2"
        w = 0
        Dim pozostalo As Integer
        Dim DC1, iloma As Double
        dt = Tabela_Select(moj_select, moj_from, moj_where, "", False)

        For Each i In dt.Rows
            w = w + 1


            _status.Label.Text = "Eksport zapisów 1 (" & w & " z " & dt.Rows.Count & ")(partia:" & i("INWE_KOD2") & ")"
            My.Application.DoEvents()

            ' The whole part is the difference truncated toward zero, and the remainder keeps the
            ' sign: 1.35 gives 1 and 0.35, while -1.35 gives -1 and -0.35. Tiny Double errors in
            ' the subtraction are absorbed by the rounding below.
            iloma = (i("INWE_Ilosc") - i("INWM_Ilosc"))
            pozostalo = Math.Truncate(iloma)
            DC1 = 0
            DC1 = iloma - pozostalo

            ' Only a non-zero remainder is converted. It is multiplied by INWM_Ilosc_OPK and
            ' rounded away from zero to 2, then 1, then 0 decimals. The steps can round up where a
            ' single rounding would not: 2.449 gives 2.45, then 2.5, then 3, whereas rounding it
            ' once gives 2. Example: a remainder of 0.35 with INWM_Ilosc_OPK 10 gives 3.5 and then
            ' 4; -0.35 gives -4.
            If DC1 <> 0 Then
                ' na podstawie iloscia z skana w opakowaniach
                DC1 = Math.Round(DC1 * i("INWM_Ilosc_OPK"), 2, MidpointRounding.AwayFromZero)
                ' zaokrąglenie z opakowań na sztuki

                DC1 = Math.Round(DC1, 1, MidpointRounding.AwayFromZero)
                ' After this step DC1 is a whole number, so it goes into the INSERT without any
                ' decimal separator.
                DC1 = Math.Round(DC1, 0, MidpointRounding.AwayFromZero)

            End If


            ' The batch is quoted with doubled apostrophes. The scan and master quantities keep
            ' their decimals with a dot, while pozostalo and DC1 are already whole numbers.
            Call Tabela_WykonajPolecenie("INSERT INTO INWW2 ( INWW2_Partia, INWW2_Il_Calkowita, INWW2_Il_ulamkowa, INWW2_Il_Skan,  INWW2_Il_Master) VALUES ('" & i("INWE_KOD2").ToString.Replace("'", "''") & "'," & pozostalo & "," & DC1 & "," & i("INWE_Ilosc").ToString.Replace(",", ".") & "," & i("INWM_Ilosc").ToString.Replace(",", ".") & ")", False)

        Next


        w = 0
        ' The second pass reads non-archived master rows of the count whose batch got no INWW2 row
        ' in the first pass, that is, batches with no non-archived scan. The rows are not grouped,
        ' so each such master row is handled on its own.
        dt = Tabela_Select("INWM_KOD2, INWM_Ilosc, INWM_Ilosc_OPK", "INWM", "(NOT EXISTS (SELECT INWW2_Partia FROM INWW2 WHERE (INWW2_Partia = INWM.INWM_KOD2))) AND (INWM_INW_Kod = " & _Lista_Inw_KOD & ") AND (NOT (INWM_Archiwalny = 1))", "", False)

        For Each i In dt.Rows
            w = w + 1
            _status.Label.Text = "Eksport zapisów 2 (" & w & " z " & dt.Rows.Count & ")(partia:" & i("INWM_KOD2") & ")"
            My.Application.DoEvents()

            ' The scan is 0 for these batches, so the difference is minus the master quantity.
            iloma = -i("INWM_Ilosc")
            pozostalo = Math.Truncate(iloma)
            DC1 = 0
            DC1 = iloma - pozostalo

            If DC1 <> 0 Then
                ' na podstawie iloscia z skana w opakowaniach
                DC1 = Math.Round(DC1 * i("INWM_Ilosc_OPK"), 2, MidpointRounding.AwayFromZero)
                ' zaokrąglenie z opakowań na sztuki

                DC1 = Math.Round(DC1, 1, MidpointRounding.AwayFromZero)
                DC1 = Math.Round(DC1, 0, MidpointRounding.AwayFromZero)

            End If

            ' The sign is forced by writing "-" before the absolute values, so both parts go in as
            ' negative numbers or -0, and INWW2_Il_Skan is 0. Example: master 2.5 with
            ' INWM_Ilosc_OPK 4 gives -2 and -0.5 × 4 = -2, stored as -2 and -2.
            Call Tabela_WykonajPolecenie("INSERT INTO INWW2 ( INWW2_Partia, INWW2_Il_Calkowita, INWW2_Il_ulamkowa, INWW2_Il_Skan,  INWW2_Il_Master) VALUES ('" & i("INWM_KOD2").ToString.Replace("'", "''") & "',-" & Math.Abs(pozostalo) & ",-" & Math.Abs(DC1) & "," & 0 & "," & i("INWM_Ilosc").ToString.Replace(",", ".") & ")", False)


        Next

        Dim dt1 As DataTable
        ' Only batches whose stored scan and master values differ reach the file; a master row of
        ' 0 never scanned is therefore skipped.
        dt1 = Tabela_Select("*", "INWW2", " (INWW2_Il_Skan <> INWW2_Il_Master)", "", False)

        For Each i1 In dt1.Rows

            ' Each line is batch,whole part,fraction in pieces, for example B1,1,4 for a
            ' difference of 1.35 with INWM_Ilosc_OPK 10. The writer is flushed after every line.
            StreamWriter10.WriteLine(i1("INWW2_Partia") & "," & i1("INWW2_Il_Calkowita") & "," & i1("INWW2_Il_ulamkowa"))
            StreamWriter10.Flush()

        Next

        StreamWriter10.Flush()
        StreamWriter10.Close()

        StreamWriter10 = Nothing
        _status.Label.Text = st_zap_tmp
        Call JK_Progres_Ukryj(_status)
        Call Odswiez_DGV_Inwent(Form1)
        Call Form_Komunikat_Module.Komunikat("Zielone", "ICO_Informacja", "Uwaga!", "Plik został zapisany w:||" & sciezka_pliku & sciezka_pliku_STRING, "", "ICO_OK", "", "", True)

    End Sub

    ''' <summary>
    ''' Writes KOD2;quantity;INWE_Strefa2 for scans whose INWE_Skan_Po is kod1 or kod2, summed per
    ''' INWE_Strefa2 and code. Example: two scans of K2 in A, of 1 and 2.5, give K2;3.500;A.
    ''' </summary>
    Sub zapisz_wynikowy_Smyk()

        Dim licz2, licz1, licz3 As Integer
        Dim st_zap_tmp As String = _status.Label.Text

        _status.Label.Text = "Eksport zapisów inwentaryzacji..."
        Call JK_Progres_Pokaz_Center_Form(Form1, _status)


        Dim a As String
        a = ""
        Dim moj_where, moj_from, moj_select, moj_group As String
        Dim dt As DataTable
        Dim i As DataRow
        Dim sciezka_pliku As String = JK_LastChar(JK_Rejestry.Rejestr_Odczytaj("Ścieżka do folderu plików wynikowych inwentaryzacji"), "\")
        Dim czas_pliku As String = Format(Now, "yyyyMMdd_HHmmss")
        Dim StreamWriter9 As New System.IO.StreamWriter(sciezka_pliku & "Inw_" & _Lista_Inw_KOD & "_" & czas_pliku & ".txt")


        moj_select = "SUM(INWE.INWE_Ilosc) AS INWE_Ilosc, INWE.INWE_Strefa2, INWE.INWE_KOD2"
        ' The join is to distinct (INWM_KOD1, INWM_INW_Kod) pairs, so each scan row matches at
        ' most once and the sums are not multiplied. None of the joined columns is selected.
        moj_from = "INWE LEFT OUTER JOIN (SELECT DISTINCT INWM_KOD1, INWM_INW_Kod FROM INWM) AS INWM ON INWE.INWE_KOD1 = INWM.INWM_KOD1 AND INWE.INWE_INW_Kod = INWM.INWM_INW_Kod"
        moj_where = "(NOT (INWE.INWE_Archiwalny = 1)) AND (INWE.INWE_INW_Kod = " & _Lista_Inw_KOD & ") AND (INWE.INWE_Skan_Po = N'kod1' OR INWE.INWE_Skan_Po = N'kod2') GROUP BY INWE.INWE_Strefa2, INWE.INWE_KOD2 "
        moj_group = "INWE.INWE_Strefa2, INWE.INWE_KOD2"
        ' moj_group goes in the fourth argument, the slot the other calls use for a sort
        ' expression such as INWM_DATA DESC. The grouping itself is already inside moj_where.
        dt = Tabela_Select(moj_select, moj_from, moj_where, moj_group, False)
        licz1 = 0
        licz2 = 0
        licz3 = dt.Rows.Count

        For Each i In dt.Rows

            licz1 = licz1 + 1
            licz2 = licz2 + 1

            ' Progress is shown on every 201st row, because licz2 has to pass 200 before it
            ' restarts at 0.
            If licz2 > 200 Then
                _status.Label.Text = "Eksport zapisów inwentaryzacji (" & licz1 & " z " & licz3 & ")"
                licz2 = 0
                My.Application.DoEvents()

            End If

            ' The quantity has three decimals with a dot; the code and INWE_Strefa2 are trimmed.
            a = i("INWE_KOD2").ToString.Trim & ";" & Format(i("INWE_Ilosc"), "#########0.000").Replace(",", ".").Trim & ";" & i("INWE_Strefa2").ToString.Trim

            StreamWriter9.WriteLine(a)

        Next
        StreamWriter9.Flush()
        StreamWriter9.Close()
        StreamWriter9 = Nothing
        _status.Label.Text = st_zap_tmp
        Call JK_Progres_Ukryj(_status)
        Call Odswiez_DGV_Inwent(Form1)
        Call Form_Komunikat_Module.Komunikat("Zielone", "ICO_Informacja", "Uwaga!", "Plik został zapisany w:||" & sciezka_pliku & "Inw_" & _Lista_Inw_KOD & "_" & czas_pliku & ".txt", "", "ICO_OK", "", "", True)

    End Sub

    ''' <summary>
    ''' Writes code|scan|master name. The name is empty when the code has no active master row,
    ''' and a code whose active master rows carry different names gives one line per name.
    ''' </summary>
    Sub zapisz_wynikowy_Piotr_i_Pawel()

        Dim licz2, licz3, licz1 As Integer
        Dim st_zap_tmp As String = _status.Label.Text

        _status.Label.Text = "Eksport zapisów inwentaryzacji..."
        Call JK_Progres_Pokaz_Center_Form(Form1, _status)


        Dim a As String
        a = ""
        Dim dt As DataTable
        Dim i As DataRow
        Dim sciezka_pliku As String = JK_LastChar(JK_Rejestry.Rejestr_Odczytaj("Ścieżka do folderu plików wynikowych inwentaryzacji"), "\")
        Dim czas_pliku As String = Format(Now, "yyyyMMdd_HHmmss")
        Dim StreamWriter9 As New System.IO.StreamWriter(sciezka_pliku & "Inw_" & _Lista_Inw_KOD & "_" & czas_pliku & ".txt")


        ' Each distinct name row joins every scan row of its code, so each line of a multi-name
        ' code repeats the code's full scan sum.
        dt = Tabela_Select("INWE_KOD1, SUM(INWE_Ilosc) AS INWE_Ilosc , isnull( INWM.INWM_Nazwa , '') as INWM_Nazwa", "INWE LEFT OUTER JOIN (SELECT DISTINCT INWM_KOD1, INWM_INW_Kod, INWM_Nazwa FROM INWM WHERE INWM_Archiwalny = 0) AS INWM ON INWE.INWE_KOD1 = INWM.INWM_KOD1 AND INWE.INWE_INW_Kod = INWM.INWM_INW_Kod", _
                           "(NOT (INWE_Archiwalny = 1)) AND (INWE_INW_Kod = " & _Lista_Inw_KOD & ") GROUP BY INWE.INWE_KOD1, INWE.INWE_INW_Kod, INWM.INWM_Nazwa", "", False)
        licz1 = 0
        licz2 = 0
        licz3 = dt.Rows.Count

        For Each i In dt.Rows


            licz1 = licz1 + 1
            licz2 = licz2 + 1

            If licz2 > 200 Then
                _status.Label.Text = "Eksport zapisów inwentaryzacji (" & licz1 & " z " & licz3 & ")"
                licz2 = 0
                My.Application.DoEvents()

            End If
            ' The "##########.0000" pattern puts no digit before the point for values below 1: 0.5
            ' prints as .5000, 0 as .0000 and 12 as 12.0000.
            a = i("INWE_KOD1").ToString.Trim & "|" & Format(i("INWE_Ilosc"), "##########.0000").Replace(",", ".").Trim & "|" & i("INWM_Nazwa").ToString.Trim

            StreamWriter9.WriteLine(a)

        Next
        StreamWriter9.Flush()
        StreamWriter9.Close()
        StreamWriter9 = Nothing
        _status.Label.Text = st_zap_tmp
        Call JK_Progres_Ukryj(_status)
        Call Odswiez_DGV_Inwent(Form1)
        Call Form_Komunikat_Module.Komunikat("Zielone", "ICO_Informacja", "Uwaga!", "Plik został zapisany w:||" & sciezka_pliku & "Inw_" & _Lista_Inw_KOD & "_" & czas_pliku & ".txt", "", "ICO_OK", "", "", True)

    End Sub

    ''' <summary>
    ''' Writes code;scan total as a whole number for every non-archived master code of the count,
    ''' including unscanned ones, which print 0. Codes whose master quantity and scan total are both
    ''' 0 are left out. Example: master 5 with no scan gives ABC;0, and master 0 with a scan of 2
    ''' gives ABC;2.
    ''' </summary>
    Sub zapisz_wynikowy_Szachownica()

        Dim st_zap_tmp As String = _status.Label.Text

        _status.Label.Text = "Eksport zapisów inwentaryzacji..."
        Call JK_Progres_Pokaz_Center_Form(Form1, _status)


        Dim moj_select, moj_from, moj_where As String
        Dim a As String = ""
        Dim dta As DataTable
        Dim i As DataRow
        Dim sciezka_pliku As String = JK_LastChar(JK_Rejestry.Rejestr_Odczytaj("Ścieżka do folderu plików wynikowych inwentaryzacji"), "\")
        Dim czas_pliku As String = Format(Now, "yyyyMMdd_HHmmss")
        Dim StreamWriter9 As New System.IO.StreamWriter(sciezka_pliku & "Inw_" & _Lista_Inw_KOD & "_" & czas_pliku & ".txt")

        moj_select = "isnull(SUM(INWE.INWE_Ilosc),0) / COUNT(DISTINCT INWM.INWM_ID) AS INWE_Ilosc, MIN(INWM.INWM__ID_TOWARU_wynik) AS INWM__ID_TOWARU_wynik, INWM.INWM_KOD1, MIN(INWM.INWM_Ilosc) AS INWM_Ilosc"
        moj_from = "INWE RIGHT OUTER JOIN INWM ON INWE.INWE_INW_Kod = INWM.INWM_INW_Kod AND INWE.INWE_KOD1 = INWM.INWM_KOD1 AND INWE.INWE_Archiwalny = 0"
        ' Taken together, the three HAVING alternatives drop only the groups where MIN(INWM_Ilosc)
        ' and the scan sum are both 0. The sum is tested before division by the master row count,
        ' which cannot change whether it is 0.
        moj_where = "(INWM.INWM_INW_Kod = " & _Lista_Inw_KOD & ") AND (NOT (INWM.INWM_Archiwalny = 1)) AND (INWE.INWE_Archiwalny IS NULL OR INWE.INWE_Archiwalny = 0) " & _
            "GROUP BY INWM.INWM_KOD1 " & _
            "HAVING      (MIN(INWM.INWM_Ilosc) <> 0) AND (ISNULL(SUM(INWE.INWE_Ilosc), 0) <> 0) OR " & _
            "                      (MIN(INWM.INWM_Ilosc) <> 0) AND (ISNULL(SUM(INWE.INWE_Ilosc), 0) = 0) OR " & _
            "                      (MIN(INWM.INWM_Ilosc) = 0) AND (ISNULL(SUM(INWE.INWE_Ilosc), 0) <> 0)"

        dta = Tabela_Select(moj_select, moj_from, moj_where, "", False)


        For Each i In dta.Rows


            _status.Label.Text = "Eksport zapisów inwentaryzacji (EAN:" & i("INWM_KOD1") & ")"
            _status.Label.Refresh()
            My.Application.DoEvents()

            ' Unlike the CALVIRIX and ETOS writers, this writes the scan total itself, rounded to
            ' a whole number, rather than its difference from the master.
            a = i("INWM_KOD1").ToString.Trim & ";" & Format(i("INWE_Ilosc"), "#########0")
            StreamWriter9.WriteLine(a)


        Next
        StreamWriter9.Flush()
        StreamWriter9.Close()
        StreamWriter9 = Nothing
        _status.Label.Text = st_zap_tmp
        Call JK_Progres_Ukryj(_status)
        Call Odswiez_DGV_Inwent(Form1)
        Call Form_Komunikat_Module.Komunikat("Zielone", "ICO_Informacja", "Uwaga!", "Plik został zapisany w:||" & sciezka_pliku & "Inw_" & _Lista_Inw_KOD & "_" & czas_pliku & ".txt", "", "ICO_OK", "", "", True)

    End Sub

    ''' <summary>
    ''' Writes KOD2;quantity;INWE_Strefa2 lines, plus a _kontrolny.txt copy with explanations, for
    ''' scans grouped by the master row they point to (INWE__INWM_ID), code and INWE_Strefa2. Master
    ''' rows are taken newest first, with running totals kept as in zapisz_wynikowy_ZALRODEX.
    ''' </summary>
    Sub zapisz_wynikowy_asasaas()
        Dim kod2_najnowszej_dostawy As String
        Dim DC, mindc, il_dop As Double

        Dim st_zap_tmp As String = _status.Label.Text

        _status.Label.Text = "Eksport zapisów inwentaryzacji..."
        Call JK_Progres_Pokaz_Center_Form(Form1, _status)


        Dim dt As DataTable
        Dim i, i1 As DataRow
        Dim a As String = ""
        Dim a_kontrolny As String = ""
        Dim sciezka_pliku As String = JK_LastChar(JK_Rejestry.Rejestr_Odczytaj("Ścieżka do folderu plików wynikowych inwentaryzacji"), "\")
        Dim czas_pliku As String = Format(Now, "yyyyMMdd_HHmmss")
        Dim StreamWriter9 As New System.IO.StreamWriter(sciezka_pliku & "Inw_" & _Lista_Inw_KOD & "_" & czas_pliku & ".txt")
        Dim StreamWriter9_kontrolny As New System.IO.StreamWriter(sciezka_pliku & "Inw_" & _Lista_Inw_KOD & "_" & czas_pliku & "_kontrolny.txt")

        ' wersja
        StreamWriter9_kontrolny.WriteLine(Form1.Text)
        StreamWriter9_kontrolny.WriteLine("")

        Dim dt1 As DataTable

        DC = 0
        mindc = 0
        kod2_najnowszej_dostawy = ""
        il_dop = 0


        ' ilosc_sum_master sums the non-archived master rows whose INWM__ID is the one the scans
        ' point to, or 0 if there are none. Grouping also by INWE_Strefa2 and INWE__INWM_ID means
        ' one code can yield several groups.
        dt = Tabela_Select("INWE__INWM_ID,INWE_Strefa2, INWE_KOD1, SUM(INWE_Ilosc) AS INWE_Ilosc, ISNULL  ((SELECT     SUM(INWM_Ilosc) AS Expr2 FROM         INWM " & _
                                        " WHERE     (INWM__ID = INWE.INWE__INWM_ID) AND (INWM_INW_Kod = INWE.INWE_INW_Kod) AND (NOT (INWM_Archiwalny = 1))), 0) AS ilosc_sum_master", "INWE", _
                                        "(NOT (INWE_Archiwalny = 1)) AND (INWE_INW_Kod = " & _Lista_Inw_KOD & ") GROUP BY INWE_KOD1, INWE_INW_Kod, INWE_Strefa2,INWE__INWM_ID", "", False)

        For Each i In dt.Rows

            _status.Label.Text = "Eksport zapisów inwentaryzacji (EAN:" & i("INWE_KOD1") & ")"
            _status.Label.Refresh()
            My.Application.DoEvents()

            DC = 0
            mindc = 0
            kod2_najnowszej_dostawy = ""
            il_dop = 0


            StreamWriter9_kontrolny.WriteLine(vbCrLf & " /* EAN: " & i("INWE_KOD1") & " */")

            ' The master id is compared as an N'…' literal with apostrophes doubled; only positive
            ' quantities are fetched, newest first.
            dt1 = Tabela_Select("*", "INWM", "(INWM_Ilosc > 0) and (INWM__ID = N'" & i("INWE__INWM_ID").ToString.Replace("'", "''") & "') AND (INWM_INW_Kod = " & _Lista_Inw_KOD & ") AND (NOT (INWM_Archiwalny = 1))", "INWM_DATA DESC", False)

            If dt1.Rows.Count > 0 Then

                For Each i1 In dt1.Rows
                    ' DC plays the part ilosc_skan_sum plays in the ZALRODEX writer. mindc and
                    ' kod2_najnowszej_dostawy record the first, newest delivery for the surplus
                    ' line.
                    If DC < i("ilosc_sum_master") Then

                        il_dop = JK_MIN(i("INWE_Ilosc") - DC, JK_MIN(i("INWE_Ilosc"), i1("INWM_Ilosc")))
                        If mindc = 0 Then
                            mindc = il_dop
                            kod2_najnowszej_dostawy = i1("INWM_KOD2")
                        End If

                        ' The line carries the group's scan total, not the share il_dop. The share
                        ' only advances DC and decides the control note.
                        a = i1("INWM_KOD2") & ";" & Format(i("INWE_Ilosc"), "#########0.000").Replace(",", ".") & ";" & i("INWE_Strefa2")
                        StreamWriter9.WriteLine(a)

                        a_kontrolny = a & IIf(i("INWE_Ilosc") - DC < JK_MIN(i("INWE_Ilosc"), i1("INWM_Ilosc")), " /* Zmniejszenie bo nie było zeskanowanej takiej ilości (łączna zeskanowana: " & i("INWE_Ilosc") & ") */", "")
                        StreamWriter9_kontrolny.WriteLine(a_kontrolny)

                        DC = DC + il_dop

                    Else
                        ' Rows past the master total are written with quantity 0.
                        a = i1("INWM_KOD2") & ";" & 0 & ";" & i("INWE_Strefa2")
                        StreamWriter9.WriteLine(a)
                        a_kontrolny = a & " /* Zerowanie, bo nie było skanów */"
                        StreamWriter9_kontrolny.WriteLine(a_kontrolny)
                    End If


                Next


                ' A surplus adds one more line, for the newest delivery's KOD2, with its first
                ' share plus the surplus. Example: a scan of 10 over rows of 4 and 3 gives mindc 4
                ' and DC 7, so the line carries 7.000.
                If (i("INWE_Ilosc") - DC) > 0 Then

                    If dt1.Rows.Count > 0 Then
                        a = kod2_najnowszej_dostawy & ";" & Format(mindc + (i("INWE_Ilosc") - DC), "#########0.000").ToString.Replace(",", ".") & ";" & i("INWE_Strefa2")
                        StreamWriter9.WriteLine(a)

                        a_kontrolny = a & " /* Dopisanie (akualizacja) do najnowszej dostawy (pierwsza dostaw: " & mindc & " dodaję: " & i("INWE_Ilosc") - DC & ") */"
                        StreamWriter9_kontrolny.WriteLine(a_kontrolny)
                    Else
                        Call Form_Komunikat_Module.Komunikat("Czerwone", "ICO_Uwaga", "Błąd", "Brak pozycji EAN (" & i("INWE_KOD1") & ") w master!", "", "ICO_OK", "", "", True)
                        a_kontrolny = " /* Brak pozycji EAN (" & i("INWE_KOD1") & ") w master! */"
                        StreamWriter9_kontrolny.WriteLine(a_kontrolny)
                    End If
                End If

            Else

                ' Without positive master rows, the newest master row for that id provides KOD2,
                ' and the whole scan total is written.
                dt1 = Tabela_Select("top (1) * ", "INWM", "  (INWM__ID = N'" & i("INWE__INWM_ID").ToString.Replace("'", "''") & "') AND (INWM_INW_Kod = " & _Lista_Inw_KOD & ") AND (NOT (INWM_Archiwalny = 1))", "INWM_DATA DESC", False)

                If dt1.Rows.Count > 0 Then
                    a = dt1.Rows(0)("INWM_KOD2") & ";" & Format(i("INWE_Ilosc"), "#########0.000").ToString.Replace(",", ".") & ";" & i("INWE_Strefa2")
                    StreamWriter9.WriteLine(a)

                    a_kontrolny = a & " /* Dodatkowy zapis bo w masterze było 0 ale był skan */"

                    If dt1.Rows(0)("INWM_Ilosc") <> 0 Or (i("INWE_Ilosc") <> 0 And dt1.Rows(0)("INWM_Ilosc") = 0) Then
                        StreamWriter9_kontrolny.WriteLine(a_kontrolny)
                    End If


                Else

                    ' A missing master row shows a message and leaves a note only in the control
                    ' file.
                    Call Form_Komunikat_Module.Komunikat("Czerwone", "ICO_Uwaga", "Błąd", "Brak pozycji EAN (" & i("INWE_KOD1") & ") w master!", "", "ICO_OK", "", "", True)
                    a_kontrolny = " /* Brak pozycji EAN (" & i("INWE_KOD1") & ") w master! */"
                    StreamWriter9_kontrolny.WriteLine(a_kontrolny)

                End If

            End If


            StreamWriter9.Flush()
            StreamWriter9_kontrolny.Flush()
        Next

        StreamWriter9.Flush()
        StreamWriter9_kontrolny.Flush()

        StreamWriter9.Close()
        StreamWriter9_kontrolny.Close()

        StreamWriter9 = Nothing
        StreamWriter9_kontrolny = Nothing
        _status.Label.Text = st_zap_tmp
        Call JK_Progres_Ukryj(_status)
        Call Odswiez_DGV_Inwent(Form1)
        Call Form_Komunikat_Module.Komunikat("Zielone", "ICO_Informacja", "Uwaga!", "Plik został zapisany w:||" & sciezka_pliku & "Inw_" & _Lista_Inw_KOD & "_" & czas_pliku & ".txt", "", "ICO_OK", "", "", True)

    End Sub

    ''' <summary>
    ''' Writes code;scan total to a .csv file with four decimals and no digit before the point for
    ''' values below 1, so 0.5 prints as .5000. The name join only affects grouping, so a code whose
    ''' non-archived master rows carry different INWM_Nazwa values is written once per name, with
    ''' the full sum each time.
    ''' </summary>
    Sub zapisz_wynikowy_TalviNex()

        Dim licz1, licz3, licz2 As Integer

        Dim st_zap_tmp As String = _status.Label.Text

        _status.Label.Text = "Eksport zapisów inwentaryzacji..."
        Call JK_Progres_Pokaz_Center_Form(Form1, _status)


        Dim dt As DataTable
        Dim a As String = ""
        Dim sciezka_pliku As String = JK_LastChar(JK_Rejestry.Rejestr_Odczytaj("Ścieżka do folderu plików wynikowych inwentaryzacji"), "\")
        Dim sciezka_pliku_STRING As String = "Inw_" & _Lista_Inw_KOD & "_" & Format(Now, "yyyyMMdd_HHmmss") & ".csv"
        Dim StreamWriter9 As New System.IO.StreamWriter(sciezka_pliku & sciezka_pliku_STRING)

        dt = Tabela_Select("INWE_KOD1, SUM(INWE_Ilosc) AS INWE_Ilosc , isnull( INWM.INWM_Nazwa , '') as INWM_Nazwa", "INWE LEFT OUTER JOIN (SELECT DISTINCT INWM_KOD1, INWM_INW_Kod, INWM_Nazwa FROM INWM WHERE INWM_Archiwalny = 0) AS INWM ON INWE.INWE_KOD1 = INWM.INWM_KOD1 AND INWE.INWE_INW_Kod = INWM.INWM_INW_Kod", _
                           "(NOT (INWE_Archiwalny = 1)) AND (INWE_INW_Kod = " & _Lista_Inw_KOD & ") GROUP BY INWE.INWE_KOD1, INWE.INWE_INW_Kod, INWM.INWM_Nazwa", "", False)
        licz1 = 0
        licz2 = 0
        licz3 = dt.Rows.Count

        Dim i As DataRow
        For Each i In dt.Rows


            licz1 = licz1 + 1
            licz2 = licz2 + 1

            If licz2 > 200 Then
                _status.Label.Text = "Eksport zapisów inwentaryzacji (" & licz1 & " z " & licz3 & ")"
                licz2 = 0
                My.Application.DoEvents()

            End If
            a = i("INWE_KOD1").ToString.Trim & ";" & Format(i("INWE_Ilosc"), "##########.0000").Replace(",", ".").Trim

            StreamWriter9.WriteLine(a)

        Next
        StreamWriter9.Flush()
        StreamWriter9.Close()
        StreamWriter9 = Nothing
        _status.Label.Text = st_zap_tmp
        Call JK_Progres_Ukryj(_status)
        Call Odswiez_DGV_Inwent(Form1)
        Call Form_Komunikat_Module.Komunikat("Zielone", "ICO_Informacja", "Uwaga!", "Plik został zapisany w:||" & sciezka_pliku & sciezka_pliku_STRING, "", "ICO_OK", "", "", True)

    End Sub

    ''' <summary>
    ''' Writes code;scan total to a .DAT file, grouped by INWE_KOD1 alone and without master data.
    ''' The "##########" pattern rounds to a whole number and prints nothing for 0: 2.6 gives ABC;3,
    ''' and a total of 0 gives ABC;.
    ''' </summary>
    Sub zapisz_wynikowy_LorveNex()

        Dim licz1, licz2, licz3 As Integer
        Dim st_zap_tmp As String = _status.Label.Text

        _status.Label.Text = "Eksport zapisów inwentaryzacji..."
        Call JK_Progres_Pokaz_Center_Form(Form1, _status)


        Dim dt As DataTable
        Dim a As String = ""
        Dim sciezka_pliku As String = JK_LastChar(JK_Rejestry.Rejestr_Odczytaj("Ścieżka do folderu plików wynikowych inwentaryzacji"), "\")
        Dim sciezka_pliku_STRING As String = "Inw_" & _Lista_Inw_KOD & "_" & Format(Now, "yyyyMMdd_HHmmss") & ".DAT"
        Dim StreamWriter9 As New System.IO.StreamWriter(sciezka_pliku & sciezka_pliku_STRING)


        dt = Tabela_Select("INWE_KOD1, SUM(INWE_Ilosc) AS INWE_Ilosc ", "INWE ", "(NOT (INWE_Archiwalny = 1)) AND (INWE_INW_Kod = " & _Lista_Inw_KOD & ") GROUP BY INWE.INWE_KOD1", "", False)
        licz1 = 0
        licz2 = 0
        licz3 = dt.Rows.Count

        Dim i As DataRow
        For Each i In dt.Rows


            licz1 = licz1 + 1
            licz2 = licz2 + 1

            If licz2 > 200 Then
                _status.Label.Text = "Eksport zapisów inwentaryzacji (" & licz1 & " z " & licz3 & ")"
                licz2 = 0
                My.Application.DoEvents()

            End If
            a = i("INWE_KOD1").ToString.Trim & ";" & Format(i("INWE_Ilosc"), "##########").Replace(",", ".").Trim


            StreamWriter9.WriteLine(a)

        Next
        StreamWriter9.Flush()
        StreamWriter9.Close()
        StreamWriter9 = Nothing
        _status.Label.Text = st_zap_tmp
        Call JK_Progres_Ukryj(_status)
        Call Odswiez_DGV_Inwent(Form1)
        Call Form_Komunikat_Module.Komunikat("Zielone", "ICO_Informacja", "Uwaga!", "Plik został zapisany w:||" & sciezka_pliku & sciezka_pliku_STRING, "", "ICO_OK", "", "", True)

    End Sub

    ''' <summary>
    ''' Same layout as zapisz_wynikowy_LorveNex, but grouped and keyed by INWE_KOD2.
    ''' </summary>
    Sub zapisz_wynikowy_LANMETRO()

        Dim licz1, licz2, licz3 As Integer
        Dim st_zap_tmp As String = _status.Label.Text

        _status.Label.Text = "Eksport zapisów inwentaryzacji..."
        Call JK_Progres_Pokaz_Center_Form(Form1, _status)


        Dim dt As DataTable
        Dim a As String = ""
        Dim sciezka_pliku As String = JK_LastChar(JK_Rejestry.Rejestr_Odczytaj("Ścieżka do folderu plików wynikowych inwentaryzacji"), "\")
        Dim sciezka_pliku_STRING As String = "Inw_" & _Lista_Inw_KOD & "_" & Format(Now, "yyyyMMdd_HHmmss") & ".csv"
        Dim StreamWriter9 As New System.IO.StreamWriter(sciezka_pliku & sciezka_pliku_STRING)

        ' Scans without an INWE_KOD2 value are grouped together under a NULL key and printed with
        ' an empty code.
        dt = Tabela_Select("INWE_KOD2, SUM(INWE_Ilosc) AS INWE_Ilosc ", "INWE ", "(NOT (INWE_Archiwalny = 1)) AND (INWE_INW_Kod = " & _Lista_Inw_KOD & ") GROUP BY INWE.INWE_KOD2", "", False)
        licz1 = 0
        licz2 = 0
        licz3 = dt.Rows.Count

        Dim i As DataRow
        For Each i In dt.Rows


            licz1 = licz1 + 1
            licz2 = licz2 + 1

            If licz2 > 200 Then
                _status.Label.Text = "Eksport zapisów inwentaryzacji (" & licz1 & " z " & licz3 & ")"
                licz2 = 0
                My.Application.DoEvents()

            End If
            a = i("INWE_KOD2").ToString.Trim & ";" & Format(i("INWE_Ilosc"), "##########").Replace(",", ".").Trim


            StreamWriter9.WriteLine(a)

        Next
        StreamWriter9.Flush()
        StreamWriter9.Close()
        StreamWriter9 = Nothing
        _status.Label.Text = st_zap_tmp
        Call JK_Progres_Ukryj(_status)
        Call Odswiez_DGV_Inwent(Form1)
        Call Form_Komunikat_Module.Komunikat("Zielone", "ICO_Informacja", "Uwaga!", "Plik został zapisany w:||" & sciezka_pliku & sciezka_pliku_STRING, "", "ICO_OK", "", "", True)

    End Sub

End Module
