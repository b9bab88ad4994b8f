Imports JK_Biblioteka_3_5
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits JK_Biblioteka_3_5.Form_Pusta

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Both buttons are Friend and WithEvents, so code in the same assembly can reach them, and any
    ''' method whose Handles clause names one of them is wired to its events when the field is
    ''' assigned; assigning a different button moves that wiring to the new one.
    ''' </summary>
    Friend WithEvents Button_Drukuj_Raport_LPP_3 As System.Windows.Forms.Button
    Friend WithEvents Button_Drukuj_Raport_LPP_2 As System.Windows.Forms.Button
    ''' <summary>
    ''' The nine DGV_Lista_Osob fields are all DataGridViewTextBoxColumn, so their cells edit as
    ''' text, and a value stored in one is shown through the cell's formatting rather than computed
    ''' by the grid.
    ''' </summary>
    Friend WithEvents DGV_Lista_Osob_Nazwisko As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Lista_Osob_Dokument As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Lista_Osob_Strefa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Lista_Osob_Kolektor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Lista_Osob_OD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Lista_Osob_do As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Lista_Osob_stref As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Lista_Osob_skanow As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Lista_Osob_srednia As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The DGV_Master group puts its two DataGridViewCheckBoxColumn fields first, then text
    ''' columns. A check-box cell's value starts as Nothing on a new row until it is set, so code
    ''' reading these cells must allow for that and not assume only True or False.
    ''' </summary>
    Friend WithEvents DGV_Master_Archiwalny As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DGV_Master_Check As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DGV_Master_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Master_KOD1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Master_KOD2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Master_Nazwa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Master_Ilosc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Master_Cena As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Master_Data As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Master_Dwaznosci As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The DGV_Inwent group repeats the DGV_Master layout of two check-box columns followed by ID,
    ''' KOD1, KOD2, Nazwa and Ilosc text columns, but places Cena later and adds columns of its own.
    ''' Code handling both grids therefore cannot rely on the same column order or on any column
    ''' outside the shared names.
    ''' </summary>
    Friend WithEvents DGV_Inwent_Archiwalny As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DGV_Inwent_Check As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DGV_Inwent_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Inwent_KOD1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Inwent_KOD2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Inwent_Nazwa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Inwent_Ilosc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Inwent_Strefa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Inwent_Strefa2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Inwent_Kolektor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Inwent_Osoba As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Inwent_Cena As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' These last two Inwent columns are text columns like the rest, so anything they show is held
    ''' as cell text or formatted from the cell's value.
    ''' </summary>
    Friend WithEvents DGV_Inwent_INWE_kr_kod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Inwent_INWE_Skan_Po As System.Windows.Forms.DataGridViewTextBoxColumn

    'czy wczytywany jest formularz
    ''' <summary>
    ''' Holds Nothing until assigned, and any use has to allow for that. It is Public, so other
    ''' classes can replace it.
    ''' </summary>
    Public _pom_dgv As DataGridView
    '---------------------------------------------------------------------------------------------------------------
    'pomocmicze przesunicia 
    '--------------------------------------------------------------------------------------------------------
    'parametry do rzduszania stopki
    Public footer_DGV_Master As JK_Biblioteka_3_5.JK_DGV_Header_Footer_Class.JK_DGV_Header_Footer
    ''' <summary>
    ''' The footer objects are Nothing until created, so code that touches them must not run before
    ''' that. They are Public, so other classes can reach them through the form.
    ''' </summary>
    Public footer_DGV_Inwent As JK_Biblioteka_3_5.JK_DGV_Header_Footer_Class.JK_DGV_Header_Footer
    ''' <summary>
    ''' The three remaining footer fields share the nested library type of footer_DGV_Master and
    ''' footer_DGV_Inwent, with one field per grid-name suffix. Their declarations tie no footer to
    ''' a grid control, so each footer is paired with a grid by its name alone.
    ''' </summary>
    Public footer_DGV_Kontrolny As JK_Biblioteka_3_5.JK_DGV_Header_Footer_Class.JK_DGV_Header_Footer
    Public footer_DGV_Lista_Osob As JK_Biblioteka_3_5.JK_DGV_Header_Footer_Class.JK_DGV_Header_Footer
    Public footer_DGV_Lista_Stref As JK_Biblioteka_3_5.JK_DGV_Header_Footer_Class.JK_DGV_Header_Footer
End Class
