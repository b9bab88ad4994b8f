' Stand-in for JK_Biblioteka_3_5 (the author's own library, not to be had): the message window,
' the progress window and the report printout. Crystal Reports is a renderer and is not rebuilt:
' Drukuj_Raport shows which report would print, with its selection formula and parameters.
Public Class Form_Komunikat
    Inherits Form

    Public Label_Tekst As New Label With {.Dock = DockStyle.Fill, .Padding = New Padding(12)}
    Public Button1 As New Button With {.DialogResult = DialogResult.OK, .AutoSize = True}
    Public Button2 As New Button With {.DialogResult = DialogResult.Cancel, .AutoSize = True}

    Public Sub New(ByVal _Kolor As String, ByVal _Tytul As String, ByVal _Tekst As String, ByVal _Przycisk1 As String, ByVal _Ikona1 As String, ByVal _Przycisk2 As String, ByVal _Ikona2 As String)
        Text = _Tytul
        Size = New Size(480, 240)
        StartPosition = FormStartPosition.CenterScreen
        BackColor = If(_Kolor = "Czerwone", Color.MistyRose, Color.Honeydew)
        Label_Tekst.Text = _Tekst.Replace("|", vbCrLf)
        Button1.Text = If(_Przycisk1 = "" AndAlso _Ikona1 <> "", "OK", _Przycisk1)
        Button2.Text = If(_Przycisk2 = "" AndAlso _Ikona2 <> "", "Anuluj", _Przycisk2)
        Button1.Visible = _Przycisk1 <> "" OrElse _Ikona1 <> ""
        Button2.Visible = _Przycisk2 <> "" OrElse _Ikona2 <> ""
        Dim panel As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .AutoSize = True, .FlowDirection = FlowDirection.RightToLeft}
        panel.Controls.AddRange(New Control() {Button2, Button1})
        Controls.Add(Label_Tekst)
        Controls.Add(panel)
    End Sub
End Class

Public Module Form_Komunikat_Module
    ''' <summary>A message window: "|" breaks the line; button 1 answers OK, button 2 Cancel.</summary>
    Public Function Komunikat(ByVal _Kolor As String, ByVal _Ikona As String, ByVal _Tytul As String, ByVal _Tekst As String, ByVal _Przycisk1 As String, ByVal _Ikona1 As String, ByVal _Przycisk2 As String, ByVal _Ikona2 As String, ByVal _Modalny As Boolean) As DialogResult
        Dim okno As New Form_Komunikat(_Kolor, _Tytul, _Tekst, _Przycisk1, _Ikona1, _Przycisk2, _Ikona2)
        If Not _Modalny Then
            okno.Show()
            Return DialogResult.None
        End If
        Using okno
            Return okno.ShowDialog()
        End Using
    End Function

    Public Function Komunikat_Podziel(ByVal _Tekst As String, ByVal _Znak As String) As String
        Return _Tekst.Replace(vbCrLf, _Znak).Replace(vbLf, _Znak)
    End Function
End Module

Public Class JK_Progres
    Inherits Form

    Public Label As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}

    Public Sub New()
        FormBorderStyle = FormBorderStyle.None
        ShowInTaskbar = False
        StartPosition = FormStartPosition.Manual
        Size = New Size(360, 60)
        Controls.Add(Label)
    End Sub
End Class

Public Module module_jk_progres
    Public Sub JK_Progres_Pokaz_Center_Form(ByVal _Form As Form, ByVal _Progres As JK_Progres)
        _Progres.Location = New Point(_Form.Left + (_Form.Width - _Progres.Width) \ 2, _Form.Top + (_Form.Height - _Progres.Height) \ 2)
        _Progres.Show()
        _Progres.Refresh()
    End Sub

    Public Sub JK_Progres_Ukryj(ByVal _Progres As JK_Progres)
        _Progres.Hide()
    End Sub
End Module

Public Module Module_Form_Drukuj
    ''' <summary>Shows which report would print, its selection formula and the {name, value, Nothing} parameters.</summary>
    Public Sub Drukuj_Raport(ByVal _Raport As String, ByVal _Formula As String, Optional ByVal _Parametry As Object = "", Optional ByVal _Flaga As Boolean = False)
        Dim tekst As New Text.StringBuilder
        tekst.AppendLine("Raport: " & _Raport).AppendLine("Formuła: " & _Formula)
        If TypeOf _Parametry Is ArrayList Then
            For Each p As String() In _Parametry
                tekst.AppendLine(p(0) & " = " & p(1))
            Next
        End If
        Dim okno As New Form With {.Text = _Raport, .Size = New Size(640, 320), .Name = "Raport"}
        okno.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .Dock = DockStyle.Fill, .ScrollBars = ScrollBars.Both, .Text = tekst.ToString})
        okno.Show()
    End Sub
End Module
