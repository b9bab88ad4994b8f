''' <summary>
''' Makes the report-printing controls on Form1 visible according to the master data type stored
''' under the setting "Rodzaj danych MASTER", read through Odczytaj_INWC. Each recognised type turns
''' on GroupBox1 and the same 21 print buttons; the branches differ only in which setting values
''' they accept. Nothing here sets Visible to False, so an unrecognised type leaves every control as
''' it was. A later call also never hides buttons that an earlier call revealed, which means the
''' starting visibility comes from the form's own state before the call.
''' </summary>
Module Module_Raporty
    ''' <summary>
    ''' Works on the Form1 instance the caller passes rather than a default instance, returns
    ''' nothing, and changes only Visible properties.
    ''' </summary>
    Sub Wybor_Raportow(ByVal _Form As Form1)
        ' The stored value is converted to text and trimmed, so leading or trailing spaces in the
        ' setting do not block a match. Otherwise the text must equal a Case value character for
        ' character, including punctuation and diacritics.
        Select Case Odczytaj_INWC("Rodzaj danych MASTER").ToString.Trim
            ' The button list in this first branch is repeated unchanged by every later branch. A
            ' button added here will appear for the other types only if it is also added to each
            ' of their branches.
            Case "Plik RP...."
                ' The group box is shown together with the buttons. In Windows Forms, controls
                ' placed inside a hidden container stay hidden, so the buttons could stay hidden
                ' without this line if they sit inside it.
                _Form.GroupBox1.Visible = True
                _Form.Button_Drukuj_Raport1.Visible = True
                _Form.Button_Drukuj_Raport2_1.Visible = True
                _Form.Button_Drukuj_Raport2_1_1.Visible = True
                _Form.Button_Drukuj_Raport2_1_2.Visible = True

                ' Blank lines only group related buttons visually; all assignments in a branch run
                ' one after another, and their order has no effect on the result.
                _Form.Button_Drukuj_Raport2_2.Visible = True
                _Form.Button_Drukuj_Raport2.Visible = True
                _Form.Button_Drukuj_Raport2x.Visible = True
                _Form.Button_Drukuj_Raport_CALVIRIX_3.Visible = True
                _Form.Button_Drukuj4.Visible = True


                _Form.Button_Drukuj_Raport31.Visible = True
                _Form.Button_Drukuj_Raport32_1.Visible = True

                _Form.Button_Drukuj51_1.Visible = True

                _Form.Button_Drukuj_Raport21_1.Visible = True
                _Form.Button_Drukuj_Raport22_1.Visible = True
                _Form.Button_Drukuj_Raport_CALVIRIX_2.Visible = True

                ' These six buttons are shown together with the rest; no branch shows only part of
                ' this group.
                _Form.Button_Drukuj_Raport2_1Kz.Visible = True
                _Form.Button_Drukuj_Raport2_1Kn.Visible = True
                _Form.Button_Drukuj_Raport2_1Kr.Visible = True
                _Form.Button_Drukuj_Raport2_1Kw.Visible = True
                _Form.Button_Drukuj_Raport2_1Kn2.Visible = True
                _Form.Button_Drukuj_Raport21_1k.Visible = True
            ' Two setting values share this branch through a comma-separated Case list, and either
            ' one produces exactly the same visible controls as the first branch.
            Case "Plik plu.dat", "Plik TXT (Greenpoint)"
                _Form.GroupBox1.Visible = True
                _Form.Button_Drukuj_Raport1.Visible = True
                _Form.Button_Drukuj_Raport2_1.Visible = True
                _Form.Button_Drukuj_Raport2_1_1.Visible = True
                _Form.Button_Drukuj_Raport2_1_2.Visible = True

                _Form.Button_Drukuj_Raport2_2.Visible = True
                _Form.Button_Drukuj_Raport2.Visible = True
                _Form.Button_Drukuj_Raport2x.Visible = True
                _Form.Button_Drukuj_Raport_CALVIRIX_3.Visible = True
                _Form.Button_Drukuj4.Visible = True


                _Form.Button_Drukuj_Raport31.Visible = True
                _Form.Button_Drukuj_Raport32_1.Visible = True

                _Form.Button_Drukuj51_1.Visible = True

                _Form.Button_Drukuj_Raport21_1.Visible = True
                _Form.Button_Drukuj_Raport22_1.Visible = True
                _Form.Button_Drukuj_Raport_CALVIRIX_2.Visible = True

                _Form.Button_Drukuj_Raport2_1Kz.Visible = True
                _Form.Button_Drukuj_Raport2_1Kn.Visible = True
                _Form.Button_Drukuj_Raport2_1Kr.Visible = True
                _Form.Button_Drukuj_Raport2_1Kw.Visible = True
                _Form.Button_Drukuj_Raport2_1Kn2.Visible = True
                _Form.Button_Drukuj_Raport21_1k.Visible = True
            ' This branch accepts a single value and shows the same group box and 21 buttons as
            ' the branches above.
            Case "Plik stock.txt"
                _Form.GroupBox1.Visible = True
                _Form.Button_Drukuj_Raport1.Visible = True
                _Form.Button_Drukuj_Raport2_1.Visible = True
                _Form.Button_Drukuj_Raport2_1_1.Visible = True
                _Form.Button_Drukuj_Raport2_1_2.Visible = True

                _Form.Button_Drukuj_Raport2_2.Visible = True
                _Form.Button_Drukuj_Raport2.Visible = True
                _Form.Button_Drukuj_Raport2x.Visible = True
                _Form.Button_Drukuj_Raport_CALVIRIX_3.Visible = True
                _Form.Button_Drukuj4.Visible = True


                _Form.Button_Drukuj_Raport31.Visible = True
                _Form.Button_Drukuj_Raport32_1.Visible = True

                _Form.Button_Drukuj51_1.Visible = True

                _Form.Button_Drukuj_Raport21_1.Visible = True
                _Form.Button_Drukuj_Raport22_1.Visible = True
                _Form.Button_Drukuj_Raport_CALVIRIX_2.Visible = True

                _Form.Button_Drukuj_Raport2_1Kz.Visible = True
                _Form.Button_Drukuj_Raport2_1Kn.Visible = True
                _Form.Button_Drukuj_Raport2_1Kr.Visible = True
                _Form.Button_Drukuj_Raport2_1Kw.Visible = True
                _Form.Button_Drukuj_Raport2_1Kn2.Visible = True
                _Form.Button_Drukuj_Raport21_1k.Visible = True
            ' A second branch that accepts two values. Both lead to the same full set of visible
            ' buttons.
            Case "Plik towarowy TXT (Etos)", "Plik stanów TXT (Etos)"

                _Form.GroupBox1.Visible = True
                _Form.Button_Drukuj_Raport1.Visible = True
                _Form.Button_Drukuj_Raport2_1.Visible = True
                _Form.Button_Drukuj_Raport2_1_1.Visible = True
                _Form.Button_Drukuj_Raport2_1_2.Visible = True

                _Form.Button_Drukuj_Raport2_2.Visible = True
                _Form.Button_Drukuj_Raport2.Visible = True
                _Form.Button_Drukuj_Raport2x.Visible = True
                _Form.Button_Drukuj_Raport_CALVIRIX_3.Visible = True
                _Form.Button_Drukuj4.Visible = True


                _Form.Button_Drukuj_Raport31.Visible = True
                _Form.Button_Drukuj_Raport32_1.Visible = True

                _Form.Button_Drukuj51_1.Visible = True

                _Form.Button_Drukuj_Raport21_1.Visible = True
                _Form.Button_Drukuj_Raport22_1.Visible = True
                _Form.Button_Drukuj_Raport_CALVIRIX_2.Visible = True

                _Form.Button_Drukuj_Raport2_1Kz.Visible = True
                _Form.Button_Drukuj_Raport2_1Kn.Visible = True
                _Form.Button_Drukuj_Raport2_1Kr.Visible = True
                _Form.Button_Drukuj_Raport2_1Kw.Visible = True
                _Form.Button_Drukuj_Raport2_1Kn2.Visible = True
                _Form.Button_Drukuj_Raport21_1k.Visible = True
            ' Select Case evaluates the trimmed value once and runs only the first matching
            ' branch. No value appears in two Case lists, so reordering the branches would not
            ' change the result.
            Case "Plik stanów TXT (EuroApteka)"

                _Form.GroupBox1.Visible = True
                _Form.Button_Drukuj_Raport1.Visible = True
                _Form.Button_Drukuj_Raport2_1.Visible = True
                _Form.Button_Drukuj_Raport2_1_1.Visible = True
                _Form.Button_Drukuj_Raport2_1_2.Visible = True

                _Form.Button_Drukuj_Raport2_2.Visible = True
                _Form.Button_Drukuj_Raport2.Visible = True
                _Form.Button_Drukuj_Raport2x.Visible = True
                _Form.Button_Drukuj_Raport_CALVIRIX_3.Visible = True
                _Form.Button_Drukuj4.Visible = True


                _Form.Button_Drukuj_Raport31.Visible = True
                _Form.Button_Drukuj_Raport32_1.Visible = True

                _Form.Button_Drukuj51_1.Visible = True

                _Form.Button_Drukuj_Raport21_1.Visible = True
                _Form.Button_Drukuj_Raport22_1.Visible = True
                _Form.Button_Drukuj_Raport_CALVIRIX_2.Visible = True

                _Form.Button_Drukuj_Raport2_1Kz.Visible = True
                _Form.Button_Drukuj_Raport2_1Kn.Visible = True
                _Form.Button_Drukuj_Raport2_1Kr.Visible = True
                _Form.Button_Drukuj_Raport2_1Kw.Visible = True
                _Form.Button_Drukuj_Raport2_1Kn2.Visible = True
                _Form.Button_Drukuj_Raport21_1k.Visible = True
            ' Visible is changed, not Enabled, so buttons for a type are either shown or left as
            ' they were, never greyed out by this routine.
            Case "Piotr i Paweł"

                _Form.GroupBox1.Visible = True
                _Form.Button_Drukuj_Raport1.Visible = True
                _Form.Button_Drukuj_Raport2_1.Visible = True
                _Form.Button_Drukuj_Raport2_1_1.Visible = True
                _Form.Button_Drukuj_Raport2_1_2.Visible = True

                _Form.Button_Drukuj_Raport2_2.Visible = True
                _Form.Button_Drukuj_Raport2.Visible = True
                _Form.Button_Drukuj_Raport2x.Visible = True
                _Form.Button_Drukuj_Raport_CALVIRIX_3.Visible = True
                _Form.Button_Drukuj4.Visible = True


                _Form.Button_Drukuj_Raport31.Visible = True
                _Form.Button_Drukuj_Raport32_1.Visible = True

                _Form.Button_Drukuj51_1.Visible = True

                _Form.Button_Drukuj_Raport21_1.Visible = True
                _Form.Button_Drukuj_Raport22_1.Visible = True
                _Form.Button_Drukuj_Raport_CALVIRIX_2.Visible = True

                _Form.Button_Drukuj_Raport2_1Kz.Visible = True
                _Form.Button_Drukuj_Raport2_1Kn.Visible = True
                _Form.Button_Drukuj_Raport2_1Kr.Visible = True
                _Form.Button_Drukuj_Raport2_1Kw.Visible = True
                _Form.Button_Drukuj_Raport2_1Kn2.Visible = True
                _Form.Button_Drukuj_Raport21_1k.Visible = True
            ' Setting Visible to True on a control that is already visible leaves it as it is, so
            ' calling the routine again with the same type leaves the form unchanged.
            Case "Plik towarowy (Smyk)"

                _Form.GroupBox1.Visible = True
                _Form.Button_Drukuj_Raport1.Visible = True
                _Form.Button_Drukuj_Raport2_1.Visible = True
                _Form.Button_Drukuj_Raport2_1_1.Visible = True
                _Form.Button_Drukuj_Raport2_1_2.Visible = True

                _Form.Button_Drukuj_Raport2_2.Visible = True
                _Form.Button_Drukuj_Raport2.Visible = True
                _Form.Button_Drukuj_Raport2x.Visible = True
                _Form.Button_Drukuj_Raport_CALVIRIX_3.Visible = True
                _Form.Button_Drukuj4.Visible = True


                _Form.Button_Drukuj_Raport31.Visible = True
                _Form.Button_Drukuj_Raport32_1.Visible = True

                _Form.Button_Drukuj51_1.Visible = True

                _Form.Button_Drukuj_Raport21_1.Visible = True
                _Form.Button_Drukuj_Raport22_1.Visible = True
                _Form.Button_Drukuj_Raport_CALVIRIX_2.Visible = True

                _Form.Button_Drukuj_Raport2_1Kz.Visible = True
                _Form.Button_Drukuj_Raport2_1Kn.Visible = True
                _Form.Button_Drukuj_Raport2_1Kr.Visible = True
                _Form.Button_Drukuj_Raport2_1Kw.Visible = True
                _Form.Button_Drukuj_Raport2_1Kn2.Visible = True
                _Form.Button_Drukuj_Raport21_1k.Visible = True
            ' The CALVIRIX_2 and CALVIRIX_3 buttons are shown for this type, as for every other
            ' recognised type.
            Case "Plik towarowy (ProfiLab)"

                _Form.GroupBox1.Visible = True
                _Form.Button_Drukuj_Raport1.Visible = True
                _Form.Button_Drukuj_Raport2_1.Visible = True
                _Form.Button_Drukuj_Raport2_1_1.Visible = True
                _Form.Button_Drukuj_Raport2_1_2.Visible = True

                _Form.Button_Drukuj_Raport2_2.Visible = True
                _Form.Button_Drukuj_Raport2.Visible = True
                _Form.Button_Drukuj_Raport2x.Visible = True
                _Form.Button_Drukuj_Raport_CALVIRIX_3.Visible = True
                _Form.Button_Drukuj4.Visible = True


                _Form.Button_Drukuj_Raport31.Visible = True
                _Form.Button_Drukuj_Raport32_1.Visible = True

                _Form.Button_Drukuj51_1.Visible = True

                _Form.Button_Drukuj_Raport21_1.Visible = True
                _Form.Button_Drukuj_Raport22_1.Visible = True
                _Form.Button_Drukuj_Raport_CALVIRIX_2.Visible = True

                _Form.Button_Drukuj_Raport2_1Kz.Visible = True
                _Form.Button_Drukuj_Raport2_1Kn.Visible = True
                _Form.Button_Drukuj_Raport2_1Kr.Visible = True
                _Form.Button_Drukuj_Raport2_1Kw.Visible = True
                _Form.Button_Drukuj_Raport2_1Kn2.Visible = True
                _Form.Button_Drukuj_Raport21_1k.Visible = True

            ' This is the last recognised type. There is no Case Else after it, so any other
            ' value, including an empty setting, reaches End Select with every control unchanged.
            Case "Plik towarowy (Szachownica)"
                _Form.GroupBox1.Visible = True
                _Form.Button_Drukuj_Raport1.Visible = True
                _Form.Button_Drukuj_Raport2_1.Visible = True
                _Form.Button_Drukuj_Raport2_1_1.Visible = True
                _Form.Button_Drukuj_Raport2_1_2.Visible = True

                _Form.Button_Drukuj_Raport2_2.Visible = True
                _Form.Button_Drukuj_Raport2.Visible = True
                _Form.Button_Drukuj_Raport2x.Visible = True
                _Form.Button_Drukuj_Raport_CALVIRIX_3.Visible = True
                _Form.Button_Drukuj4.Visible = True


                _Form.Button_Drukuj_Raport31.Visible = True
                _Form.Button_Drukuj_Raport32_1.Visible = True

                _Form.Button_Drukuj51_1.Visible = True

                _Form.Button_Drukuj_Raport21_1.Visible = True
                _Form.Button_Drukuj_Raport22_1.Visible = True
                _Form.Button_Drukuj_Raport_CALVIRIX_2.Visible = True

                _Form.Button_Drukuj_Raport2_1Kz.Visible = True
                _Form.Button_Drukuj_Raport2_1Kn.Visible = True
                _Form.Button_Drukuj_Raport2_1Kr.Visible = True
                _Form.Button_Drukuj_Raport2_1Kw.Visible = True
                _Form.Button_Drukuj_Raport2_1Kn2.Visible = True
                _Form.Button_Drukuj_Raport21_1k.Visible = True

        End Select

    End Sub
End Module
