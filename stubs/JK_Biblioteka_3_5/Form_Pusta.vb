' Stand-in for JK_Biblioteka_3_5 (the author's own library, not to be had): the empty base form
' of every BelroVio window, with its status bar, and the parameters dialog that its status bar opens.
Public Class Form_Pusta
    Inherits Form

    Public WithEvents JK_Status_Bar As New StatusStrip
    Public WithEvents TSB_Autor As New ToolStripDropDownButton("Autor")
    Public WithEvents TSMI_WWW As New ToolStripMenuItem("WWW")
    Public WithEvents TSMI_Poczta As New ToolStripMenuItem("Poczta")
    Public WithEvents TSB_Parametry As New ToolStripButton("Parametry")
    Public WithEvents TSL_Status As New ToolStripStatusLabel
    Public _Form_Opcje As New Panel With {.Size = Size.Empty, .Visible = False}

    Public Sub New()
        TSB_Autor.DropDownItems.AddRange(New ToolStripItem() {TSMI_WWW, TSMI_Poczta})
        JK_Status_Bar.Items.AddRange(New ToolStripItem() {TSB_Parametry, TSB_Autor, TSL_Status})
        JK_Status_Bar.Visible = False
        Controls.Add(JK_Status_Bar)
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        If JK_Module1.JK_Ikona_Programu IsNot Nothing Then Icon = JK_Module1.JK_Ikona_Programu
        MyBase.OnLoad(e)
    End Sub

    Private Sub TSB_Parametry_Click(sender As Object, e As EventArgs) Handles TSB_Parametry.Click
        Using okno As New Form_Parametry
            okno.ShowDialog(Me)
        End Using
    End Sub
End Class

''' <summary>The connection keys and the program's own DGV_Par_Dodatkowe entries, saved to the registry.</summary>
Public Class Form_Parametry
    Inherits Form

    Public DGV_Parametry As New DataGridView
    Public WithEvents Button_Zapisz As New Button With {.Text = "Zapisz", .Dock = DockStyle.Bottom}

    Public Sub New()
        Text = "Parametry"
        Size = New Size(700, 420)
        StartPosition = FormStartPosition.CenterParent
        DGV_Parametry.Dock = DockStyle.Fill
        DGV_Parametry.AllowUserToAddRows = False
        DGV_Parametry.Columns.Add("Parametr", "Parametr")
        DGV_Parametry.Columns.Add("Wartosc", "Wartość")
        DGV_Parametry.Columns(0).ReadOnly = True
        DGV_Parametry.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        For Each klucz As String In Module_JK_Tabele.Klucze_Polaczenia.Keys
            DGV_Parametry.Rows.Add(klucz, JK_Rejestry.Rejestr_Odczytaj(klucz))
        Next
        If JK_Module1.DGV_Par_Dodatkowe IsNot Nothing Then
            For Each par As String() In JK_Module1.DGV_Par_Dodatkowe
                DGV_Parametry.Rows.Add(par(0), JK_Rejestry.Rejestr_Odczytaj(par(0)))
            Next
        End If
        Controls.Add(DGV_Parametry)
        Controls.Add(Button_Zapisz)
    End Sub

    Private Sub Button_Zapisz_Click(sender As Object, e As EventArgs) Handles Button_Zapisz.Click
        DGV_Parametry.EndEdit()
        For Each wiersz As DataGridViewRow In DGV_Parametry.Rows
            JK_Rejestry.Rejestr_Zapisz(wiersz.Cells(0).Value, Convert.ToString(wiersz.Cells(1).Value))
        Next
        DialogResult = DialogResult.OK
        Close()
    End Sub
End Class
