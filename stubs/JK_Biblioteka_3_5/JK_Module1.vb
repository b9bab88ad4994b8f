' Stand-in for JK_Biblioteka_3_5 (the author's own library, not to be had): shared settings,
' the per-user registry, small helpers and the hover look of buttons.
Public Module JK_Module1
    ''' <summary>The program's own parameters: {label, default} pairs.</summary>
    Public DGV_Par_Dodatkowe As ArrayList
    Public JK_Ikona_Programu As Icon
End Module

Public Module JK_Funkcje_Graficzne
    Public Sub JK_Dodaj_Handler_MouseEnter_Leave(ByVal _Kontrolka As Control)
        For Each c As Control In _Kontrolka.Controls
            If TypeOf c Is Button Then
                AddHandler c.MouseEnter, Sub(s, e) DirectCast(s, Button).ForeColor = Color.Blue
                AddHandler c.MouseLeave, Sub(s, e) DirectCast(s, Button).ForeColor = SystemColors.ControlText
            End If
            JK_Dodaj_Handler_MouseEnter_Leave(c)
        Next
    End Sub
End Module

Public Module JK_Rejestry
    Private Const Klucz As String = "Software\JK_Biblioteka_3_5"

    ''' <summary>The stored value; else the DGV_Par_Dodatkowe default of that label, or a connection default; else "".</summary>
    Public Function Rejestr_Odczytaj(ByVal _Klucz As String) As Object
        Using k = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(Klucz)
            Dim w As Object = k.GetValue(_Klucz)
            If w IsNot Nothing Then Return w.ToString
        End Using
        If DGV_Par_Dodatkowe IsNot Nothing Then
            For Each par As String() In DGV_Par_Dodatkowe
                If par(0) = _Klucz Then Return par(1)
            Next
        End If
        If Module_JK_Tabele.Klucze_Polaczenia.ContainsKey(_Klucz) Then Return Module_JK_Tabele.Klucze_Polaczenia(_Klucz)
        Return ""
    End Function

    Public Sub Rejestr_Zapisz(ByVal _Klucz As String, ByVal _Wartosc As Object)
        Using k = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(Klucz)
            k.SetValue(_Klucz, Convert.ToString(_Wartosc))
        End Using
    End Sub

    Public Function Rejestr_Czy_jest(ByVal _Klucz As String) As Boolean
        Using k = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(Klucz)
            Return k.GetValue(_Klucz) IsNot Nothing
        End Using
    End Function
End Module

Public Module Module_JK_Funkcje
    Public Function JK_Null(ByVal _Wartosc As Object, ByVal _Zamiast As Object) As Object
        Return If(IsDBNull(_Wartosc) OrElse _Wartosc Is Nothing, _Zamiast, _Wartosc)
    End Function

    Public Function JK_Nothing(ByVal _Wartosc As Object, ByVal _Zamiast As Object) As Object
        Return JK_Null(_Wartosc, _Zamiast)
    End Function

    Public Function JK_LastChar(ByVal _Tekst As String, ByVal _Znak As String) As String
        Return If(_Tekst.EndsWith(_Znak), _Tekst, _Tekst & _Znak)
    End Function

    Public Function JK_Czy_Puste(ByVal _Tekst As String, ByVal _Lacznik As String, ByVal _Po As Boolean) As String
        If _Tekst.Trim = "" Then Return ""
        Return If(_Po, _Tekst & _Lacznik, _Lacznik & _Tekst)
    End Function

    Public Function JK_MIN(ByVal a As Object, ByVal b As Object) As Object
        Return If(a < b, a, b)
    End Function
End Module
