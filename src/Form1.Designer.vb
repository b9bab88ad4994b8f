Imports System.Windows.Forms
Partial Class Form1
    Inherits JK_Biblioteka_3_5.Form_Pusta

    'UWAGA: następująca procedura jest wymagana przez Projektanta formularzy systemu Windows
    'Możesz to modyfikować, używając Projektanta formularzy systemu Windows.  
    'Nie należy tego modyfikować za pomocą edytora kodu.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle65 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Button_Usun = New System.Windows.Forms.Button
        Me.Button_Edytuj = New System.Windows.Forms.Button
        Me.Button_Dodaj = New System.Windows.Forms.Button
        Me.Button_Eksport = New System.Windows.Forms.Button
        Me.Button_Import = New System.Windows.Forms.Button
        Me.Button_Kopiuj = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label_Wybrana_Inw = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.DGV_Lista_INW = New System.Windows.Forms.DataGridView
        Me.DGV_Lista_INW_Archiwalny = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DGV_Lista_INW_ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Lista_INW_Kod = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Lista_INW_Firma = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Lista_INW_Adres = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Lista_INW_Data = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Lista_INW_Status = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Lista_INW_DataZamkniecia = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Button12 = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Button10 = New System.Windows.Forms.Button
        Me.DGV_DaneOgolne = New System.Windows.Forms.DataGridView
        Me.DGV_DaneOgolne_Opis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_DaneOgolne_Wartosc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.DGV_Kolektory = New System.Windows.Forms.DataGridView
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.DGV_Lista_Stref = New System.Windows.Forms.DataGridView
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.DGV_Lista_Osob = New System.Windows.Forms.DataGridView
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.DGV_Master = New System.Windows.Forms.DataGridView
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.DGV_Inwent = New System.Windows.Forms.DataGridView
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.Button_Drukuj_Raport1 = New System.Windows.Forms.Button
        Me.Button_Drukuj_Raport2_1 = New System.Windows.Forms.Button
        Me.Button_Drukuj_Raport2_1_1 = New System.Windows.Forms.Button
        Me.Button_Drukuj_Raport2_1_2 = New System.Windows.Forms.Button
        Me.Button_Drukuj_Raport2_2 = New System.Windows.Forms.Button
        Me.Button_Drukuj_Raport2 = New System.Windows.Forms.Button
        Me.Button_Drukuj_Raport2x = New System.Windows.Forms.Button
        Me.Button_Drukuj_Raport_CALVIRIX_3 = New System.Windows.Forms.Button
        Me.Button_Drukuj4 = New System.Windows.Forms.Button
        Me.Button_Drukuj_Raport31 = New System.Windows.Forms.Button
        Me.Button_Drukuj_Raport32_1 = New System.Windows.Forms.Button
        Me.Button_Drukuj51_1 = New System.Windows.Forms.Button
        Me.Button_Drukuj51_3 = New System.Windows.Forms.Button
        Me.Button_Drukuj_Raport21_1 = New System.Windows.Forms.Button
        Me.Button_Drukuj_Raport22_1 = New System.Windows.Forms.Button
        Me.Button_Drukuj_Raport_CALVIRIX_2 = New System.Windows.Forms.Button
        Me.Button_Drukuj_Raport2_1Kz = New System.Windows.Forms.Button
        Me.Button_Drukuj_Raport2_1Kn = New System.Windows.Forms.Button
        Me.Button_Drukuj_Raport2_1Kr = New System.Windows.Forms.Button
        Me.Button_Drukuj_Raport2_1Kw = New System.Windows.Forms.Button
        Me.Button_Drukuj_Raport6 = New System.Windows.Forms.Button
        Me.Button_Drukuj_Raport2_1Kn2 = New System.Windows.Forms.Button
        Me.Button_Drukuj_Raport21_1k = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Label17 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button_Drukuj_Raport_Protokol = New System.Windows.Forms.Button
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.DGV_Kopia = New System.Windows.Forms.DataGridView
        Me.DGV_Kopia_Nazwa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Kopia_Data = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Kopia_Rozmiar = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label_DataKopii = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Button_SQL_Restore = New System.Windows.Forms.Button
        Me.Button_SQL_BackUp = New System.Windows.Forms.Button
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.DGV_Kontrolny = New System.Windows.Forms.DataGridView
        Me.DGV_Kontrolny_Strefa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Kontrolny_Zgodnosc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Kontrolny_Ilosc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Kontrolny_IloscKK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Kontrolny_IloscKB = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Button_Odswiez = New System.Windows.Forms.Button
        Me.TextBox_Filtruj = New System.Windows.Forms.TextBox
        Me.Button_Filtruj = New System.Windows.Forms.Button
        Me.Button_FiltrujKsuj = New System.Windows.Forms.Button
        Me.CheckBox_Archiwalne = New System.Windows.Forms.CheckBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button_Usun_Opcje = New System.Windows.Forms.Button
        Me.ContextMenuStrip_Usun_Opcje = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMI_UsunOpcjePozycja = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_UsunOpcjeWszystkie = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_UsunOpcjeZaznaczone = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_UsunOpcjeCalkowicie = New System.Windows.Forms.ToolStripMenuItem
        Me.Timer_Odswiez = New System.Windows.Forms.Timer(Me.components)
        Me.CheckBox_Odswiezanie = New System.Windows.Forms.CheckBox
        Me.Button_checkall = New System.Windows.Forms.Button
        Me.Button_uncheckall = New System.Windows.Forms.Button
        Me.CheckBox_TOP100 = New System.Windows.Forms.CheckBox
        Me.DGV_Kolektory_Archiwalny = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DGV_Kolektory_ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Kolektory_Numer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Kolektory_Opis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Lista_Stref_Archiwalny = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DGV_Lista_Stref_Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DGV_Lista_Stref_ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Lista_Stref_Numer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Lista_Stref_OD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Lista_Stref_DO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Lista_Stref_EAN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Lista_Stref_Opis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Lista_Stref_ile = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Lista_Osob_Archiwalny = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DGV_Lista_Osob_ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Lista_Osob_Nazwisko = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Lista_Osob_Dokument = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Lista_Osob_Strefa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Lista_Osob_Kolektor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Lista_Osob_OD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Lista_Osob_do = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Lista_Osob_stref = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Lista_Osob_skanow = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Lista_Osob_srednia = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Master_Archiwalny = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DGV_Master_Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DGV_Master_ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Master_KOD1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Master_KOD2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Master_Nazwa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Master_Ilosc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Master_Cena = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Master_Data = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Master_Dwaznosci = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Inwent_Archiwalny = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DGV_Inwent_Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DGV_Inwent_ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Inwent_KOD1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Inwent_KOD2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Inwent_Nazwa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Inwent_Ilosc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Inwent_Strefa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Inwent_Strefa2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Inwent_Kolektor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Inwent_Osoba = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Inwent_Cena = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Inwent_INWE_kr_kod = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_Inwent_INWE_Skan_Po = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabControl1.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.DGV_Lista_INW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.DGV_DaneOgolne, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        CType(Me.DGV_Kolektory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.DGV_Lista_Stref, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.DGV_Lista_Osob, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.DGV_Master, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.DGV_Inwent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        CType(Me.DGV_Kopia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage10.SuspendLayout()
        CType(Me.DGV_Kontrolny, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_Usun_Opcje.SuspendLayout()
        Me.SuspendLayout()
        '
        '_Form_Opcje
        '
        _Form_Opcje.Location = New System.Drawing.Point(220, 220)
        '
        'Button_Usun
        '
        Me.Button_Usun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Usun.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Usun.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Usun.Enabled = False
        Me.Button_Usun.Image = My.Resources.Resources.KOSZ
        Me.Button_Usun.Location = New System.Drawing.Point(1083, 641)
        Me.Button_Usun.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.Button_Usun.Name = "Button_Usun"
        Me.Button_Usun.Size = New System.Drawing.Size(73, 43)
        Me.Button_Usun.TabIndex = 94
        Me.Button_Usun.Text = "Usuń"
        Me.Button_Usun.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Usun.UseVisualStyleBackColor = True
        '
        'Button_Edytuj
        '
        Me.Button_Edytuj.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Edytuj.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Edytuj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Edytuj.Enabled = False
        Me.Button_Edytuj.Image = My.Resources.Resources.LUPA
        Me.Button_Edytuj.Location = New System.Drawing.Point(986, 641)
        Me.Button_Edytuj.Name = "Button_Edytuj"
        Me.Button_Edytuj.Size = New System.Drawing.Size(91, 43)
        Me.Button_Edytuj.TabIndex = 93
        Me.Button_Edytuj.Text = "Edytuj"
        Me.Button_Edytuj.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Edytuj.UseVisualStyleBackColor = True
        '
        'Button_Dodaj
        '
        Me.Button_Dodaj.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Dodaj.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Dodaj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Dodaj.Enabled = False
        Me.Button_Dodaj.Image = My.Resources.Resources.PLUS
        Me.Button_Dodaj.Location = New System.Drawing.Point(889, 641)
        Me.Button_Dodaj.Name = "Button_Dodaj"
        Me.Button_Dodaj.Size = New System.Drawing.Size(91, 43)
        Me.Button_Dodaj.TabIndex = 92
        Me.Button_Dodaj.Text = "Dodaj"
        Me.Button_Dodaj.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Dodaj.UseVisualStyleBackColor = True
        '
        'Button_Eksport
        '
        Me.Button_Eksport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button_Eksport.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Eksport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Eksport.Enabled = False
        Me.Button_Eksport.Image = My.Resources.Resources.EKSPORTUJ
        Me.Button_Eksport.Location = New System.Drawing.Point(109, 641)
        Me.Button_Eksport.Name = "Button_Eksport"
        Me.Button_Eksport.Size = New System.Drawing.Size(91, 43)
        Me.Button_Eksport.TabIndex = 97
        Me.Button_Eksport.Text = "Eksportuj"
        Me.Button_Eksport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Eksport.UseVisualStyleBackColor = True
        '
        'Button_Import
        '
        Me.Button_Import.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button_Import.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Import.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Import.Enabled = False
        Me.Button_Import.Image = My.Resources.Resources.IMPORTUJ
        Me.Button_Import.Location = New System.Drawing.Point(12, 641)
        Me.Button_Import.Name = "Button_Import"
        Me.Button_Import.Size = New System.Drawing.Size(91, 43)
        Me.Button_Import.TabIndex = 96
        Me.Button_Import.Text = "Importuj"
        Me.Button_Import.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Import.UseVisualStyleBackColor = True
        '
        'Button_Kopiuj
        '
        Me.Button_Kopiuj.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button_Kopiuj.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Kopiuj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Kopiuj.Enabled = False
        Me.Button_Kopiuj.Image = My.Resources.Resources.Kopiu
        Me.Button_Kopiuj.Location = New System.Drawing.Point(206, 641)
        Me.Button_Kopiuj.Name = "Button_Kopiuj"
        Me.Button_Kopiuj.Size = New System.Drawing.Size(120, 43)
        Me.Button_Kopiuj.TabIndex = 99
        Me.Button_Kopiuj.Text = "Kopiuj z ..."
        Me.Button_Kopiuj.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Kopiuj.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(126, 13)
        Me.Label1.TabIndex = 100
        Me.Label1.Text = "Wybrana inwentaryzacja:"
        '
        'Label_Wybrana_Inw
        '
        Me.Label_Wybrana_Inw.AutoSize = True
        Me.Label_Wybrana_Inw.BackColor = System.Drawing.Color.Transparent
        Me.Label_Wybrana_Inw.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label_Wybrana_Inw.Location = New System.Drawing.Point(145, 5)
        Me.Label_Wybrana_Inw.Name = "Label_Wybrana_Inw"
        Me.Label_Wybrana_Inw.Size = New System.Drawing.Size(238, 24)
        Me.Label_Wybrana_Inw.TabIndex = 101
        Me.Label_Wybrana_Inw.Text = "Nie wybrano inwentaryzacji"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.ItemSize = New System.Drawing.Size(103, 41)
        Me.TabControl1.Location = New System.Drawing.Point(12, 44)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1162, 542)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TabPage7.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.TabPage7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage7.Controls.Add(Me.DGV_Lista_INW)
        Me.TabPage7.Location = New System.Drawing.Point(4, 45)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(1154, 493)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Lista inwentaryzacji"
        '
        'DGV_Lista_INW
        '
        Me.DGV_Lista_INW.AccessibleName = ""
        Me.DGV_Lista_INW.AllowUserToAddRows = False
        Me.DGV_Lista_INW.AllowUserToDeleteRows = False
        Me.DGV_Lista_INW.AllowUserToResizeRows = False
        Me.DGV_Lista_INW.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Lista_INW.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_Lista_INW.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle50.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle50.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle50.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle50.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle50.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Lista_INW.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle50
        Me.DGV_Lista_INW.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Lista_INW.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_Lista_INW_Archiwalny, Me.DGV_Lista_INW_ID, Me.DGV_Lista_INW_Kod, Me.DGV_Lista_INW_Firma, Me.DGV_Lista_INW_Adres, Me.DGV_Lista_INW_Data, Me.DGV_Lista_INW_Status, Me.DGV_Lista_INW_DataZamkniecia})
        Me.DGV_Lista_INW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_Lista_INW.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV_Lista_INW.GridColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_Lista_INW.Location = New System.Drawing.Point(3, 3)
        Me.DGV_Lista_INW.Margin = New System.Windows.Forms.Padding(0)
        Me.DGV_Lista_INW.MultiSelect = False
        Me.DGV_Lista_INW.Name = "DGV_Lista_INW"
        Me.DGV_Lista_INW.ReadOnly = True
        Me.DGV_Lista_INW.RowHeadersVisible = False
        Me.DGV_Lista_INW.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGV_Lista_INW.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.SandyBrown
        Me.DGV_Lista_INW.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_Lista_INW.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Lista_INW.Size = New System.Drawing.Size(1148, 487)
        Me.DGV_Lista_INW.TabIndex = 87
        '
        'DGV_Lista_INW_Archiwalny
        '
        Me.DGV_Lista_INW_Archiwalny.DataPropertyName = "INW_Archiwalny"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.NullValue = False
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Lista_INW_Archiwalny.DefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_Lista_INW_Archiwalny.HeaderText = "A"
        Me.DGV_Lista_INW_Archiwalny.Name = "DGV_Lista_INW_Archiwalny"
        Me.DGV_Lista_INW_Archiwalny.ReadOnly = True
        Me.DGV_Lista_INW_Archiwalny.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Lista_INW_Archiwalny.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DGV_Lista_INW_Archiwalny.ToolTipText = "Archiwalny"
        Me.DGV_Lista_INW_Archiwalny.Width = 5
        '
        'DGV_Lista_INW_ID
        '
        Me.DGV_Lista_INW_ID.DataPropertyName = "INW_ID"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Lista_INW_ID.DefaultCellStyle = DataGridViewCellStyle4
        Me.DGV_Lista_INW_ID.HeaderText = "ID"
        Me.DGV_Lista_INW_ID.Name = "DGV_Lista_INW_ID"
        Me.DGV_Lista_INW_ID.ReadOnly = True
        Me.DGV_Lista_INW_ID.Width = 42
        '
        'DGV_Lista_INW_Kod
        '
        Me.DGV_Lista_INW_Kod.DataPropertyName = "INW_Kod"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Lista_INW_Kod.DefaultCellStyle = DataGridViewCellStyle5
        Me.DGV_Lista_INW_Kod.HeaderText = "Kod"
        Me.DGV_Lista_INW_Kod.Name = "DGV_Lista_INW_Kod"
        Me.DGV_Lista_INW_Kod.ReadOnly = True
        Me.DGV_Lista_INW_Kod.Width = 50
        '
        'DGV_Lista_INW_Firma
        '
        Me.DGV_Lista_INW_Firma.DataPropertyName = "INW_Firma"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Lista_INW_Firma.DefaultCellStyle = DataGridViewCellStyle7
        Me.DGV_Lista_INW_Firma.HeaderText = "Nazwa firmy"
        Me.DGV_Lista_INW_Firma.Name = "DGV_Lista_INW_Firma"
        Me.DGV_Lista_INW_Firma.ReadOnly = True
        Me.DGV_Lista_INW_Firma.Width = 275
        '
        'DGV_Lista_INW_Adres
        '
        Me.DGV_Lista_INW_Adres.DataPropertyName = "INW_Adres"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Lista_INW_Adres.DefaultCellStyle = DataGridViewCellStyle13
        Me.DGV_Lista_INW_Adres.HeaderText = "Adres inwentaryzacji"
        Me.DGV_Lista_INW_Adres.Name = "DGV_Lista_INW_Adres"
        Me.DGV_Lista_INW_Adres.ReadOnly = True
        Me.DGV_Lista_INW_Adres.Width = 275
        '
        'DGV_Lista_INW_Data
        '
        Me.DGV_Lista_INW_Data.DataPropertyName = "INW_DataRozp"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = Nothing
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Lista_INW_Data.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGV_Lista_INW_Data.HeaderText = "Data rozpoczęcia"
        Me.DGV_Lista_INW_Data.Name = "DGV_Lista_INW_Data"
        Me.DGV_Lista_INW_Data.ReadOnly = True
        Me.DGV_Lista_INW_Data.Width = 104
        '
        'DGV_Lista_INW_Status
        '
        Me.DGV_Lista_INW_Status.DataPropertyName = "INW_STATUS"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Lista_INW_Status.DefaultCellStyle = DataGridViewCellStyle14
        Me.DGV_Lista_INW_Status.HeaderText = "Status"
        Me.DGV_Lista_INW_Status.Name = "DGV_Lista_INW_Status"
        Me.DGV_Lista_INW_Status.ReadOnly = True
        Me.DGV_Lista_INW_Status.Width = 61
        '
        'DGV_Lista_INW_DataZamkniecia
        '
        Me.DGV_Lista_INW_DataZamkniecia.DataPropertyName = "INW_DataZak"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Format = "d"
        DataGridViewCellStyle15.NullValue = Nothing
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Lista_INW_DataZamkniecia.DefaultCellStyle = DataGridViewCellStyle15
        Me.DGV_Lista_INW_DataZamkniecia.HeaderText = "Data zakończenia"
        Me.DGV_Lista_INW_DataZamkniecia.Name = "DGV_Lista_INW_DataZamkniecia"
        Me.DGV_Lista_INW_DataZamkniecia.ReadOnly = True
        Me.DGV_Lista_INW_DataZamkniecia.Width = 107
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TabPage1.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.TabPage1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.Label33)
        Me.TabPage1.Controls.Add(Me.Label34)
        Me.TabPage1.Controls.Add(Me.Label35)
        Me.TabPage1.Controls.Add(Me.Label36)
        Me.TabPage1.Controls.Add(Me.Label37)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.Button12)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.Button10)
        Me.TabPage1.Controls.Add(Me.DGV_DaneOgolne)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 45)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1154, 493)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Dane ogólne"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(962, 151)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(45, 13)
        Me.Label23.TabIndex = 140
        Me.Label23.Text = "Label23"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(962, 103)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(45, 13)
        Me.Label28.TabIndex = 139
        Me.Label28.Text = "Label28"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Location = New System.Drawing.Point(962, 80)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(45, 13)
        Me.Label32.TabIndex = 138
        Me.Label32.Text = "Label32"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(962, 57)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(45, 13)
        Me.Label33.TabIndex = 137
        Me.Label33.Text = "Label33"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Location = New System.Drawing.Point(706, 151)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(156, 13)
        Me.Label34.TabIndex = 136
        Me.Label34.Text = "Ilość stref policzonych (KK i KB)"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Location = New System.Drawing.Point(706, 103)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(201, 13)
        Me.Label35.TabIndex = 135
        Me.Label35.Text = "Ilość rekordów zeskanowanych (KK i KB)"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Location = New System.Drawing.Point(706, 80)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(243, 13)
        Me.Label36.TabIndex = 134
        Me.Label36.Text = "Ilość unikalnych eanów zeskanowanych (KK i KB)"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Location = New System.Drawing.Point(706, 57)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(182, 13)
        Me.Label37.TabIndex = 133
        Me.Label37.Text = "Ilość sztuk zeskanowanych (KK i KB)"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(623, 151)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(45, 13)
        Me.Label22.TabIndex = 132
        Me.Label22.Text = "Label22"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(623, 103)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(45, 13)
        Me.Label24.TabIndex = 130
        Me.Label24.Text = "Label24"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(623, 80)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(45, 13)
        Me.Label25.TabIndex = 129
        Me.Label25.Text = "Label25"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(623, 57)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(45, 13)
        Me.Label26.TabIndex = 128
        Me.Label26.Text = "Label26"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(342, 151)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(176, 13)
        Me.Label27.TabIndex = 127
        Me.Label27.Text = "Ilość stref policzonych (bez KK i KB)"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Location = New System.Drawing.Point(342, 103)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(221, 13)
        Me.Label29.TabIndex = 125
        Me.Label29.Text = "Ilość rekordów zeskanowanych (bez KK i KB)"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Location = New System.Drawing.Point(342, 80)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(263, 13)
        Me.Label30.TabIndex = 124
        Me.Label30.Text = "Ilość unikalnych eanów zeskanowanych (bez KK i KB)"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(342, 57)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(202, 13)
        Me.Label31.TabIndex = 123
        Me.Label31.Text = "Ilość sztuk zeskanowanych (bez KK i KB)"
        '
        'Button12
        '
        Me.Button12.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button12.Image = My.Resources.Resources.KOSZ
        Me.Button12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button12.Location = New System.Drawing.Point(35, 280)
        Me.Button12.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(280, 43)
        Me.Button12.TabIndex = 122
        Me.Button12.Text = "Skasuj wszystkie losowo generowane strefy"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(270, 257)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(13, 13)
        Me.Label20.TabIndex = 121
        Me.Label20.Text = "0"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(32, 257)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(141, 13)
        Me.Label21.TabIndex = 120
        Me.Label21.Text = "Ilość wygenerowanych stref "
        '
        'Button10
        '
        Me.Button10.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button10.Image = My.Resources.Resources.PIORUN
        Me.Button10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button10.Location = New System.Drawing.Point(35, 200)
        Me.Button10.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(280, 43)
        Me.Button10.TabIndex = 119
        Me.Button10.Text = "Losowe generowanie stref do kontroli"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'DGV_DaneOgolne
        '
        Me.DGV_DaneOgolne.AccessibleName = ""
        Me.DGV_DaneOgolne.AllowUserToAddRows = False
        Me.DGV_DaneOgolne.AllowUserToDeleteRows = False
        Me.DGV_DaneOgolne.AllowUserToResizeRows = False
        Me.DGV_DaneOgolne.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.DGV_DaneOgolne.BackgroundColor = System.Drawing.Color.White
        Me.DGV_DaneOgolne.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_DaneOgolne.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle51.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle51.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle51.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle51.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle51.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_DaneOgolne.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle51
        Me.DGV_DaneOgolne.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_DaneOgolne.ColumnHeadersVisible = False
        Me.DGV_DaneOgolne.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_DaneOgolne_Opis, Me.DGV_DaneOgolne_Wartosc})
        Me.DGV_DaneOgolne.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV_DaneOgolne.GridColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_DaneOgolne.Location = New System.Drawing.Point(333, 219)
        Me.DGV_DaneOgolne.Margin = New System.Windows.Forms.Padding(0)
        Me.DGV_DaneOgolne.MultiSelect = False
        Me.DGV_DaneOgolne.Name = "DGV_DaneOgolne"
        Me.DGV_DaneOgolne.ReadOnly = True
        Me.DGV_DaneOgolne.RowHeadersVisible = False
        Me.DGV_DaneOgolne.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGV_DaneOgolne.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGV_DaneOgolne.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.SandyBrown
        Me.DGV_DaneOgolne.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_DaneOgolne.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_DaneOgolne.Size = New System.Drawing.Size(34, 69)
        Me.DGV_DaneOgolne.TabIndex = 89
        Me.DGV_DaneOgolne.Visible = False
        '
        'DGV_DaneOgolne_Opis
        '
        Me.DGV_DaneOgolne_Opis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.NullValue = Nothing
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_DaneOgolne_Opis.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGV_DaneOgolne_Opis.HeaderText = "Opis"
        Me.DGV_DaneOgolne_Opis.Name = "DGV_DaneOgolne_Opis"
        Me.DGV_DaneOgolne_Opis.ReadOnly = True
        Me.DGV_DaneOgolne_Opis.Width = 5
        '
        'DGV_DaneOgolne_Wartosc
        '
        Me.DGV_DaneOgolne_Wartosc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_DaneOgolne_Wartosc.DefaultCellStyle = DataGridViewCellStyle6
        Me.DGV_DaneOgolne_Wartosc.HeaderText = "Wartość"
        Me.DGV_DaneOgolne_Wartosc.Name = "DGV_DaneOgolne_Wartosc"
        Me.DGV_DaneOgolne_Wartosc.ReadOnly = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(270, 151)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(45, 13)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Label13"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(270, 127)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 13)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Label12"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(270, 103)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 13)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "Label11"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(270, 80)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 13)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Label10"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(270, 57)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Label9"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(270, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Label8"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(32, 151)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(111, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Ilość stref policzonych"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(32, 127)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(135, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Ilość pozycji spoza mastera"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(32, 103)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(156, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Ilość rekordów zeskanowanych"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(32, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(198, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Ilość unikalnych eanów zeskanowanych"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(32, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(137, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Ilość sztuk zeskanowanych"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(32, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(228, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Ilość sztuk (rekordów) zaczytanych w masterze"
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TabPage8.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.TabPage8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage8.Controls.Add(Me.DGV_Kolektory)
        Me.TabPage8.Location = New System.Drawing.Point(4, 45)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(1154, 493)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Lista kolektorów"
        '
        'DGV_Kolektory
        '
        Me.DGV_Kolektory.AccessibleName = ""
        Me.DGV_Kolektory.AllowUserToAddRows = False
        Me.DGV_Kolektory.AllowUserToDeleteRows = False
        Me.DGV_Kolektory.AllowUserToResizeRows = False
        Me.DGV_Kolektory.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.DGV_Kolektory.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Kolektory.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_Kolektory.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Kolektory.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGV_Kolektory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Kolektory.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_Kolektory_Archiwalny, Me.DGV_Kolektory_ID, Me.DGV_Kolektory_Numer, Me.DGV_Kolektory_Opis})
        Me.DGV_Kolektory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_Kolektory.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV_Kolektory.GridColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_Kolektory.Location = New System.Drawing.Point(3, 3)
        Me.DGV_Kolektory.Margin = New System.Windows.Forms.Padding(0)
        Me.DGV_Kolektory.MultiSelect = False
        Me.DGV_Kolektory.Name = "DGV_Kolektory"
        Me.DGV_Kolektory.ReadOnly = True
        Me.DGV_Kolektory.RowHeadersVisible = False
        Me.DGV_Kolektory.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGV_Kolektory.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.SandyBrown
        Me.DGV_Kolektory.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_Kolektory.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Kolektory.Size = New System.Drawing.Size(1148, 487)
        Me.DGV_Kolektory.TabIndex = 88
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TabPage4.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.TabPage4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage4.Controls.Add(Me.DGV_Lista_Stref)
        Me.TabPage4.Location = New System.Drawing.Point(4, 45)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(1154, 493)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Lista stref"
        '
        'DGV_Lista_Stref
        '
        Me.DGV_Lista_Stref.AccessibleName = ""
        Me.DGV_Lista_Stref.AllowUserToAddRows = False
        Me.DGV_Lista_Stref.AllowUserToDeleteRows = False
        Me.DGV_Lista_Stref.AllowUserToResizeColumns = False
        Me.DGV_Lista_Stref.AllowUserToResizeRows = False
        Me.DGV_Lista_Stref.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Lista_Stref.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_Lista_Stref.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Lista_Stref.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.DGV_Lista_Stref.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Lista_Stref.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_Lista_Stref_Archiwalny, Me.DGV_Lista_Stref_Check, Me.DGV_Lista_Stref_ID, Me.DGV_Lista_Stref_Numer, Me.DGV_Lista_Stref_OD, Me.DGV_Lista_Stref_DO, Me.DGV_Lista_Stref_EAN, Me.DGV_Lista_Stref_Opis, Me.DGV_Lista_Stref_ile})
        Me.DGV_Lista_Stref.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_Lista_Stref.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV_Lista_Stref.EnableHeadersVisualStyles = False
        Me.DGV_Lista_Stref.GridColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_Lista_Stref.Location = New System.Drawing.Point(3, 3)
        Me.DGV_Lista_Stref.Margin = New System.Windows.Forms.Padding(0)
        Me.DGV_Lista_Stref.MultiSelect = False
        Me.DGV_Lista_Stref.Name = "DGV_Lista_Stref"
        Me.DGV_Lista_Stref.ReadOnly = True
        Me.DGV_Lista_Stref.RowHeadersVisible = False
        Me.DGV_Lista_Stref.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGV_Lista_Stref.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.SandyBrown
        Me.DGV_Lista_Stref.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_Lista_Stref.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Lista_Stref.ShowCellErrors = False
        Me.DGV_Lista_Stref.ShowCellToolTips = False
        Me.DGV_Lista_Stref.ShowEditingIcon = False
        Me.DGV_Lista_Stref.ShowRowErrors = False
        Me.DGV_Lista_Stref.Size = New System.Drawing.Size(1148, 487)
        Me.DGV_Lista_Stref.TabIndex = 89
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TabPage6.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.TabPage6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage6.Controls.Add(Me.DGV_Lista_Osob)
        Me.TabPage6.Location = New System.Drawing.Point(4, 45)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(1154, 493)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Lista osób"
        '
        'DGV_Lista_Osob
        '
        Me.DGV_Lista_Osob.AccessibleName = ""
        Me.DGV_Lista_Osob.AllowUserToAddRows = False
        Me.DGV_Lista_Osob.AllowUserToDeleteRows = False
        Me.DGV_Lista_Osob.AllowUserToResizeColumns = False
        Me.DGV_Lista_Osob.AllowUserToResizeRows = False
        Me.DGV_Lista_Osob.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Lista_Osob.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_Lista_Osob.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Lista_Osob.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.DGV_Lista_Osob.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Lista_Osob.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_Lista_Osob_Archiwalny, Me.DGV_Lista_Osob_ID, Me.DGV_Lista_Osob_Nazwisko, Me.DGV_Lista_Osob_Dokument, Me.DGV_Lista_Osob_Strefa, Me.DGV_Lista_Osob_Kolektor, Me.DGV_Lista_Osob_OD, Me.DGV_Lista_Osob_do, Me.DGV_Lista_Osob_stref, Me.DGV_Lista_Osob_skanow, Me.DGV_Lista_Osob_srednia})
        Me.DGV_Lista_Osob.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_Lista_Osob.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV_Lista_Osob.EnableHeadersVisualStyles = False
        Me.DGV_Lista_Osob.GridColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_Lista_Osob.Location = New System.Drawing.Point(3, 3)
        Me.DGV_Lista_Osob.Margin = New System.Windows.Forms.Padding(0)
        Me.DGV_Lista_Osob.MultiSelect = False
        Me.DGV_Lista_Osob.Name = "DGV_Lista_Osob"
        Me.DGV_Lista_Osob.ReadOnly = True
        Me.DGV_Lista_Osob.RowHeadersVisible = False
        Me.DGV_Lista_Osob.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGV_Lista_Osob.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.SandyBrown
        Me.DGV_Lista_Osob.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_Lista_Osob.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Lista_Osob.ShowCellErrors = False
        Me.DGV_Lista_Osob.ShowCellToolTips = False
        Me.DGV_Lista_Osob.ShowEditingIcon = False
        Me.DGV_Lista_Osob.ShowRowErrors = False
        Me.DGV_Lista_Osob.Size = New System.Drawing.Size(1148, 487)
        Me.DGV_Lista_Osob.TabIndex = 90
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TabPage2.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.TabPage2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage2.Controls.Add(Me.DGV_Master)
        Me.TabPage2.Location = New System.Drawing.Point(4, 45)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1154, 493)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Przeglądanie listy master"
        '
        'DGV_Master
        '
        Me.DGV_Master.AccessibleName = ""
        Me.DGV_Master.AllowUserToAddRows = False
        Me.DGV_Master.AllowUserToDeleteRows = False
        Me.DGV_Master.AllowUserToResizeColumns = False
        Me.DGV_Master.AllowUserToResizeRows = False
        Me.DGV_Master.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Master.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_Master.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Master.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.DGV_Master.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Master.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_Master_Archiwalny, Me.DGV_Master_Check, Me.DGV_Master_ID, Me.DGV_Master_KOD1, Me.DGV_Master_KOD2, Me.DGV_Master_Nazwa, Me.DGV_Master_Ilosc, Me.DGV_Master_Cena, Me.DGV_Master_Data, Me.DGV_Master_Dwaznosci})
        Me.DGV_Master.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_Master.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV_Master.EnableHeadersVisualStyles = False
        Me.DGV_Master.GridColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_Master.Location = New System.Drawing.Point(3, 3)
        Me.DGV_Master.Margin = New System.Windows.Forms.Padding(0)
        Me.DGV_Master.MultiSelect = False
        Me.DGV_Master.Name = "DGV_Master"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle35.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Master.RowHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.DGV_Master.RowHeadersVisible = False
        Me.DGV_Master.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGV_Master.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.SandyBrown
        Me.DGV_Master.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_Master.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Master.ShowCellErrors = False
        Me.DGV_Master.ShowCellToolTips = False
        Me.DGV_Master.ShowEditingIcon = False
        Me.DGV_Master.ShowRowErrors = False
        Me.DGV_Master.Size = New System.Drawing.Size(1148, 487)
        Me.DGV_Master.TabIndex = 91
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TabPage3.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.TabPage3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage3.Controls.Add(Me.DGV_Inwent)
        Me.TabPage3.Location = New System.Drawing.Point(4, 45)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1154, 493)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Lista zeskanowanych pozycji"
        '
        'DGV_Inwent
        '
        Me.DGV_Inwent.AccessibleName = ""
        Me.DGV_Inwent.AllowUserToAddRows = False
        Me.DGV_Inwent.AllowUserToDeleteRows = False
        Me.DGV_Inwent.AllowUserToResizeColumns = False
        Me.DGV_Inwent.AllowUserToResizeRows = False
        Me.DGV_Inwent.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Inwent.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_Inwent.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle41.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle41.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Inwent.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle41
        Me.DGV_Inwent.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Inwent.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_Inwent_Archiwalny, Me.DGV_Inwent_Check, Me.DGV_Inwent_ID, Me.DGV_Inwent_KOD1, Me.DGV_Inwent_KOD2, Me.DGV_Inwent_Nazwa, Me.DGV_Inwent_Ilosc, Me.DGV_Inwent_Strefa, Me.DGV_Inwent_Strefa2, Me.DGV_Inwent_Kolektor, Me.DGV_Inwent_Osoba, Me.DGV_Inwent_Cena, Me.DGV_Inwent_INWE_kr_kod, Me.DGV_Inwent_INWE_Skan_Po})
        Me.DGV_Inwent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_Inwent.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV_Inwent.EnableHeadersVisualStyles = False
        Me.DGV_Inwent.GridColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_Inwent.Location = New System.Drawing.Point(3, 3)
        Me.DGV_Inwent.Margin = New System.Windows.Forms.Padding(0)
        Me.DGV_Inwent.MultiSelect = False
        Me.DGV_Inwent.Name = "DGV_Inwent"
        Me.DGV_Inwent.ReadOnly = True
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle45.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle45.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle45.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle45.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle45.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Inwent.RowHeadersDefaultCellStyle = DataGridViewCellStyle45
        Me.DGV_Inwent.RowHeadersVisible = False
        Me.DGV_Inwent.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGV_Inwent.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.SandyBrown
        Me.DGV_Inwent.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_Inwent.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Inwent.Size = New System.Drawing.Size(1148, 487)
        Me.DGV_Inwent.TabIndex = 91
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TabPage5.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.TabPage5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage5.Controls.Add(Me.FlowLayoutPanel1)
        Me.TabPage5.Location = New System.Drawing.Point(4, 45)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(1154, 493)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Raporty / zestawienia"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.FlowLayoutPanel1.Controls.Add(Me.Button_Drukuj_Raport1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button_Drukuj_Raport2_1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button_Drukuj_Raport2_1_1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button_Drukuj_Raport2_1_2)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button_Drukuj_Raport2_2)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button_Drukuj_Raport2)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button_Drukuj_Raport2x)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button_Drukuj_Raport_CALVIRIX_3)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button_Drukuj4)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button_Drukuj_Raport31)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button_Drukuj_Raport32_1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button_Drukuj51_1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button_Drukuj51_3)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button_Drukuj_Raport21_1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button_Drukuj_Raport22_1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button_Drukuj_Raport_CALVIRIX_2)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button_Drukuj_Raport2_1Kz)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button_Drukuj_Raport2_1Kn)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button_Drukuj_Raport2_1Kr)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button_Drukuj_Raport2_1Kw)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button_Drukuj_Raport6)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button_Drukuj_Raport2_1Kn2)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button_Drukuj_Raport21_1k)
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBox1)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(19, 17)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(1370, 459)
        Me.FlowLayoutPanel1.TabIndex = 105
        '
        'Button_Drukuj_Raport1
        '
        Me.Button_Drukuj_Raport1.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Drukuj_Raport1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Drukuj_Raport1.Image = My.Resources.Resources.DRUKUJ
        Me.Button_Drukuj_Raport1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Drukuj_Raport1.Location = New System.Drawing.Point(10, 10)
        Me.Button_Drukuj_Raport1.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.Button_Drukuj_Raport1.Name = "Button_Drukuj_Raport1"
        Me.Button_Drukuj_Raport1.Size = New System.Drawing.Size(228, 43)
        Me.Button_Drukuj_Raport1.TabIndex = 99
        Me.Button_Drukuj_Raport1.Text = "Lista inwentaryzacji"
        Me.Button_Drukuj_Raport1.UseVisualStyleBackColor = True
        '
        'Button_Drukuj_Raport2_1
        '
        Me.Button_Drukuj_Raport2_1.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Drukuj_Raport2_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Drukuj_Raport2_1.Image = My.Resources.Resources.DRUKUJ
        Me.Button_Drukuj_Raport2_1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Drukuj_Raport2_1.Location = New System.Drawing.Point(10, 66)
        Me.Button_Drukuj_Raport2_1.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.Button_Drukuj_Raport2_1.Name = "Button_Drukuj_Raport2_1"
        Me.Button_Drukuj_Raport2_1.Size = New System.Drawing.Size(228, 43)
        Me.Button_Drukuj_Raport2_1.TabIndex = 100
        Me.Button_Drukuj_Raport2_1.Text = "Lista zeskanowanych pozycji"
        Me.Button_Drukuj_Raport2_1.UseVisualStyleBackColor = True
        '
        'Button_Drukuj_Raport2_1_1
        '
        Me.Button_Drukuj_Raport2_1_1.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Drukuj_Raport2_1_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Drukuj_Raport2_1_1.Image = My.Resources.Resources.DRUKUJ
        Me.Button_Drukuj_Raport2_1_1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Drukuj_Raport2_1_1.Location = New System.Drawing.Point(10, 122)
        Me.Button_Drukuj_Raport2_1_1.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.Button_Drukuj_Raport2_1_1.Name = "Button_Drukuj_Raport2_1_1"
        Me.Button_Drukuj_Raport2_1_1.Size = New System.Drawing.Size(228, 43)
        Me.Button_Drukuj_Raport2_1_1.TabIndex = 112
        Me.Button_Drukuj_Raport2_1_1.Text = "Lista zesk. pozycji wg. stref klienta"
        Me.Button_Drukuj_Raport2_1_1.UseVisualStyleBackColor = True
        '
        'Button_Drukuj_Raport2_1_2
        '
        Me.Button_Drukuj_Raport2_1_2.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Drukuj_Raport2_1_2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Drukuj_Raport2_1_2.Image = My.Resources.Resources.DRUKUJ
        Me.Button_Drukuj_Raport2_1_2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Drukuj_Raport2_1_2.Location = New System.Drawing.Point(10, 178)
        Me.Button_Drukuj_Raport2_1_2.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.Button_Drukuj_Raport2_1_2.Name = "Button_Drukuj_Raport2_1_2"
        Me.Button_Drukuj_Raport2_1_2.Size = New System.Drawing.Size(228, 43)
        Me.Button_Drukuj_Raport2_1_2.TabIndex = 113
        Me.Button_Drukuj_Raport2_1_2.Text = "Lista zesk. pozycji wg. kodu kr."
        Me.Button_Drukuj_Raport2_1_2.UseVisualStyleBackColor = True
        '
        'Button_Drukuj_Raport2_2
        '
        Me.Button_Drukuj_Raport2_2.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Drukuj_Raport2_2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Drukuj_Raport2_2.Image = My.Resources.Resources.DRUKUJ
        Me.Button_Drukuj_Raport2_2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Drukuj_Raport2_2.Location = New System.Drawing.Point(10, 234)
        Me.Button_Drukuj_Raport2_2.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.Button_Drukuj_Raport2_2.Name = "Button_Drukuj_Raport2_2"
        Me.Button_Drukuj_Raport2_2.Size = New System.Drawing.Size(228, 43)
        Me.Button_Drukuj_Raport2_2.TabIndex = 109
        Me.Button_Drukuj_Raport2_2.Text = "Lista zesk. pozycji (CALVIRIX)"
        Me.Button_Drukuj_Raport2_2.UseVisualStyleBackColor = True
        '
        'Button_Drukuj_Raport2
        '
        Me.Button_Drukuj_Raport2.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Drukuj_Raport2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Drukuj_Raport2.Image = My.Resources.Resources.DRUKUJ
        Me.Button_Drukuj_Raport2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Drukuj_Raport2.Location = New System.Drawing.Point(10, 290)
        Me.Button_Drukuj_Raport2.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.Button_Drukuj_Raport2.Name = "Button_Drukuj_Raport2"
        Me.Button_Drukuj_Raport2.Size = New System.Drawing.Size(228, 43)
        Me.Button_Drukuj_Raport2.TabIndex = 101
        Me.Button_Drukuj_Raport2.Text = "Pozycje spoza mastera"
        Me.Button_Drukuj_Raport2.UseVisualStyleBackColor = True
        '
        'Button_Drukuj_Raport2x
        '
        Me.Button_Drukuj_Raport2x.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Drukuj_Raport2x.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Drukuj_Raport2x.Image = My.Resources.Resources.DRUKUJ
        Me.Button_Drukuj_Raport2x.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Drukuj_Raport2x.Location = New System.Drawing.Point(10, 346)
        Me.Button_Drukuj_Raport2x.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.Button_Drukuj_Raport2x.Name = "Button_Drukuj_Raport2x"
        Me.Button_Drukuj_Raport2x.Size = New System.Drawing.Size(228, 43)
        Me.Button_Drukuj_Raport2x.TabIndex = 108
        Me.Button_Drukuj_Raport2x.Text = "Pozycje spoza mastera 2"
        Me.Button_Drukuj_Raport2x.UseVisualStyleBackColor = True
        '
        'Button_Drukuj_Raport_CALVIRIX_3
        '
        Me.Button_Drukuj_Raport_CALVIRIX_3.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Drukuj_Raport_CALVIRIX_3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Drukuj_Raport_CALVIRIX_3.Image = My.Resources.Resources.DRUKUJ
        Me.Button_Drukuj_Raport_CALVIRIX_3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Drukuj_Raport_CALVIRIX_3.Location = New System.Drawing.Point(10, 402)
        Me.Button_Drukuj_Raport_CALVIRIX_3.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.Button_Drukuj_Raport_CALVIRIX_3.Name = "Button_Drukuj_Raport_CALVIRIX_3"
        Me.Button_Drukuj_Raport_CALVIRIX_3.Size = New System.Drawing.Size(228, 43)
        Me.Button_Drukuj_Raport_CALVIRIX_3.TabIndex = 110
        Me.Button_Drukuj_Raport_CALVIRIX_3.Text = "Ośw. zgodność obr. mag. (CALVIRIX)"
        Me.Button_Drukuj_Raport_CALVIRIX_3.UseVisualStyleBackColor = True
        '
        'Button_Drukuj4
        '
        Me.Button_Drukuj4.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Drukuj4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Drukuj4.Image = My.Resources.Resources.DRUKUJ
        Me.Button_Drukuj4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Drukuj4.Location = New System.Drawing.Point(251, 10)
        Me.Button_Drukuj4.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.Button_Drukuj4.Name = "Button_Drukuj4"
        Me.Button_Drukuj4.Size = New System.Drawing.Size(228, 43)
        Me.Button_Drukuj4.TabIndex = 103
        Me.Button_Drukuj4.Text = "Pozycje zawarte w liście master"
        Me.Button_Drukuj4.UseVisualStyleBackColor = True
        '
        'Button_Drukuj_Raport31
        '
        Me.Button_Drukuj_Raport31.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Drukuj_Raport31.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Drukuj_Raport31.Image = My.Resources.Resources.DRUKUJ
        Me.Button_Drukuj_Raport31.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Drukuj_Raport31.Location = New System.Drawing.Point(251, 66)
        Me.Button_Drukuj_Raport31.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.Button_Drukuj_Raport31.Name = "Button_Drukuj_Raport31"
        Me.Button_Drukuj_Raport31.Size = New System.Drawing.Size(228, 43)
        Me.Button_Drukuj_Raport31.TabIndex = 102
        Me.Button_Drukuj_Raport31.Text = "Raport różnic"
        Me.Button_Drukuj_Raport31.UseVisualStyleBackColor = True
        Me.Button_Drukuj_Raport31.Visible = False
        '
        'Button_Drukuj_Raport32_1
        '
        Me.Button_Drukuj_Raport32_1.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Drukuj_Raport32_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Drukuj_Raport32_1.Image = My.Resources.Resources.DRUKUJ
        Me.Button_Drukuj_Raport32_1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Drukuj_Raport32_1.Location = New System.Drawing.Point(251, 122)
        Me.Button_Drukuj_Raport32_1.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.Button_Drukuj_Raport32_1.Name = "Button_Drukuj_Raport32_1"
        Me.Button_Drukuj_Raport32_1.Size = New System.Drawing.Size(228, 43)
        Me.Button_Drukuj_Raport32_1.TabIndex = 104
        Me.Button_Drukuj_Raport32_1.Text = "Raport różnic 2"
        Me.Button_Drukuj_Raport32_1.UseVisualStyleBackColor = True
        '
        'Button_Drukuj51_1
        '
        Me.Button_Drukuj51_1.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Drukuj51_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Drukuj51_1.Image = My.Resources.Resources.DRUKUJ
        Me.Button_Drukuj51_1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Drukuj51_1.Location = New System.Drawing.Point(251, 178)
        Me.Button_Drukuj51_1.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.Button_Drukuj51_1.Name = "Button_Drukuj51_1"
        Me.Button_Drukuj51_1.Size = New System.Drawing.Size(228, 43)
        Me.Button_Drukuj51_1.TabIndex = 114
        Me.Button_Drukuj51_1.Text = "Raport różnic DrataNix"
        Me.Button_Drukuj51_1.UseVisualStyleBackColor = True
        '
        'Button_Drukuj51_3
        '
        Me.Button_Drukuj51_3.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Drukuj51_3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Drukuj51_3.Image = My.Resources.Resources.DRUKUJ
        Me.Button_Drukuj51_3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Drukuj51_3.Location = New System.Drawing.Point(251, 234)
        Me.Button_Drukuj51_3.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.Button_Drukuj51_3.Name = "Button_Drukuj51_3"
        Me.Button_Drukuj51_3.Size = New System.Drawing.Size(228, 43)
        Me.Button_Drukuj51_3.TabIndex = 124
        Me.Button_Drukuj51_3.Text = "Raport różnic DrataNix - suma"
        Me.Button_Drukuj51_3.UseVisualStyleBackColor = True
        '
        'Button_Drukuj_Raport21_1
        '
        Me.Button_Drukuj_Raport21_1.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Drukuj_Raport21_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Drukuj_Raport21_1.Image = My.Resources.Resources.DRUKUJ
        Me.Button_Drukuj_Raport21_1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Drukuj_Raport21_1.Location = New System.Drawing.Point(251, 290)
        Me.Button_Drukuj_Raport21_1.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.Button_Drukuj_Raport21_1.Name = "Button_Drukuj_Raport21_1"
        Me.Button_Drukuj_Raport21_1.Size = New System.Drawing.Size(228, 43)
        Me.Button_Drukuj_Raport21_1.TabIndex = 105
        Me.Button_Drukuj_Raport21_1.Text = "Raport wykorzystanych stref"
        Me.Button_Drukuj_Raport21_1.UseVisualStyleBackColor = True
        '
        'Button_Drukuj_Raport22_1
        '
        Me.Button_Drukuj_Raport22_1.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Drukuj_Raport22_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Drukuj_Raport22_1.Image = My.Resources.Resources.DRUKUJ
        Me.Button_Drukuj_Raport22_1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Drukuj_Raport22_1.Location = New System.Drawing.Point(251, 346)
        Me.Button_Drukuj_Raport22_1.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.Button_Drukuj_Raport22_1.Name = "Button_Drukuj_Raport22_1"
        Me.Button_Drukuj_Raport22_1.Size = New System.Drawing.Size(228, 43)
        Me.Button_Drukuj_Raport22_1.TabIndex = 106
        Me.Button_Drukuj_Raport22_1.Text = "Raport pominiętych stref"
        Me.Button_Drukuj_Raport22_1.UseVisualStyleBackColor = True
        '
        'Button_Drukuj_Raport_CALVIRIX_2
        '
        Me.Button_Drukuj_Raport_CALVIRIX_2.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Drukuj_Raport_CALVIRIX_2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Drukuj_Raport_CALVIRIX_2.Image = My.Resources.Resources.DRUKUJ
        Me.Button_Drukuj_Raport_CALVIRIX_2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Drukuj_Raport_CALVIRIX_2.Location = New System.Drawing.Point(251, 402)
        Me.Button_Drukuj_Raport_CALVIRIX_2.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.Button_Drukuj_Raport_CALVIRIX_2.Name = "Button_Drukuj_Raport_CALVIRIX_2"
        Me.Button_Drukuj_Raport_CALVIRIX_2.Size = New System.Drawing.Size(228, 43)
        Me.Button_Drukuj_Raport_CALVIRIX_2.TabIndex = 111
        Me.Button_Drukuj_Raport_CALVIRIX_2.Text = "Raport wynikowy (CALVIRIX)"
        Me.Button_Drukuj_Raport_CALVIRIX_2.UseVisualStyleBackColor = True
        '
        'Button_Drukuj_Raport2_1Kz
        '
        Me.Button_Drukuj_Raport2_1Kz.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Drukuj_Raport2_1Kz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Drukuj_Raport2_1Kz.Image = My.Resources.Resources.DRUKUJ
        Me.Button_Drukuj_Raport2_1Kz.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Drukuj_Raport2_1Kz.Location = New System.Drawing.Point(492, 10)
        Me.Button_Drukuj_Raport2_1Kz.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.Button_Drukuj_Raport2_1Kz.Name = "Button_Drukuj_Raport2_1Kz"
        Me.Button_Drukuj_Raport2_1Kz.Size = New System.Drawing.Size(228, 43)
        Me.Button_Drukuj_Raport2_1Kz.TabIndex = 116
        Me.Button_Drukuj_Raport2_1Kz.Text = "Kontrola stref - zgodne"
        Me.Button_Drukuj_Raport2_1Kz.UseVisualStyleBackColor = True
        '
        'Button_Drukuj_Raport2_1Kn
        '
        Me.Button_Drukuj_Raport2_1Kn.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Drukuj_Raport2_1Kn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Drukuj_Raport2_1Kn.Image = My.Resources.Resources.DRUKUJ
        Me.Button_Drukuj_Raport2_1Kn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Drukuj_Raport2_1Kn.Location = New System.Drawing.Point(492, 66)
        Me.Button_Drukuj_Raport2_1Kn.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.Button_Drukuj_Raport2_1Kn.Name = "Button_Drukuj_Raport2_1Kn"
        Me.Button_Drukuj_Raport2_1Kn.Size = New System.Drawing.Size(228, 43)
        Me.Button_Drukuj_Raport2_1Kn.TabIndex = 117
        Me.Button_Drukuj_Raport2_1Kn.Text = "Kontrola stref - nie zgodne KK"
        Me.Button_Drukuj_Raport2_1Kn.UseVisualStyleBackColor = True
        '
        'Button_Drukuj_Raport2_1Kr
        '
        Me.Button_Drukuj_Raport2_1Kr.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Drukuj_Raport2_1Kr.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Drukuj_Raport2_1Kr.Image = My.Resources.Resources.DRUKUJ
        Me.Button_Drukuj_Raport2_1Kr.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Drukuj_Raport2_1Kr.Location = New System.Drawing.Point(492, 122)
        Me.Button_Drukuj_Raport2_1Kr.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.Button_Drukuj_Raport2_1Kr.Name = "Button_Drukuj_Raport2_1Kr"
        Me.Button_Drukuj_Raport2_1Kr.Size = New System.Drawing.Size(228, 43)
        Me.Button_Drukuj_Raport2_1Kr.TabIndex = 118
        Me.Button_Drukuj_Raport2_1Kr.Text = "Kontrola stref - podsumowanie"
        Me.Button_Drukuj_Raport2_1Kr.UseVisualStyleBackColor = True
        '
        'Button_Drukuj_Raport2_1Kw
        '
        Me.Button_Drukuj_Raport2_1Kw.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Drukuj_Raport2_1Kw.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Drukuj_Raport2_1Kw.Image = My.Resources.Resources.DRUKUJ
        Me.Button_Drukuj_Raport2_1Kw.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Drukuj_Raport2_1Kw.Location = New System.Drawing.Point(492, 178)
        Me.Button_Drukuj_Raport2_1Kw.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.Button_Drukuj_Raport2_1Kw.Name = "Button_Drukuj_Raport2_1Kw"
        Me.Button_Drukuj_Raport2_1Kw.Size = New System.Drawing.Size(228, 43)
        Me.Button_Drukuj_Raport2_1Kw.TabIndex = 119
        Me.Button_Drukuj_Raport2_1Kw.Text = "Kontrola stref - wygenerowane"
        Me.Button_Drukuj_Raport2_1Kw.UseVisualStyleBackColor = True
        '
        'Button_Drukuj_Raport6
        '
        Me.Button_Drukuj_Raport6.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Drukuj_Raport6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Drukuj_Raport6.Image = My.Resources.Resources.DRUKUJ
        Me.Button_Drukuj_Raport6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Drukuj_Raport6.Location = New System.Drawing.Point(492, 234)
        Me.Button_Drukuj_Raport6.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.Button_Drukuj_Raport6.Name = "Button_Drukuj_Raport6"
        Me.Button_Drukuj_Raport6.Size = New System.Drawing.Size(228, 43)
        Me.Button_Drukuj_Raport6.TabIndex = 121
        Me.Button_Drukuj_Raport6.Text = "Raport kategorii"
        Me.Button_Drukuj_Raport6.UseVisualStyleBackColor = True
        '
        'Button_Drukuj_Raport2_1Kn2
        '
        Me.Button_Drukuj_Raport2_1Kn2.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Drukuj_Raport2_1Kn2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Drukuj_Raport2_1Kn2.Image = My.Resources.Resources.DRUKUJ
        Me.Button_Drukuj_Raport2_1Kn2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Drukuj_Raport2_1Kn2.Location = New System.Drawing.Point(492, 290)
        Me.Button_Drukuj_Raport2_1Kn2.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.Button_Drukuj_Raport2_1Kn2.Name = "Button_Drukuj_Raport2_1Kn2"
        Me.Button_Drukuj_Raport2_1Kn2.Size = New System.Drawing.Size(228, 43)
        Me.Button_Drukuj_Raport2_1Kn2.TabIndex = 10
        Me.Button_Drukuj_Raport2_1Kn2.Text = "Kontrola stref - nie zgodne KB"
        Me.Button_Drukuj_Raport2_1Kn2.UseVisualStyleBackColor = True
        '
        'Button_Drukuj_Raport21_1k
        '
        Me.Button_Drukuj_Raport21_1k.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Drukuj_Raport21_1k.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Drukuj_Raport21_1k.Image = My.Resources.Resources.DRUKUJ
        Me.Button_Drukuj_Raport21_1k.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Drukuj_Raport21_1k.Location = New System.Drawing.Point(492, 346)
        Me.Button_Drukuj_Raport21_1k.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.Button_Drukuj_Raport21_1k.Name = "Button_Drukuj_Raport21_1k"
        Me.Button_Drukuj_Raport21_1k.Size = New System.Drawing.Size(228, 43)
        Me.Button_Drukuj_Raport21_1k.TabIndex = 123
        Me.Button_Drukuj_Raport21_1k.Text = "Raport stref - Kategoria"
        Me.Button_Drukuj_Raport21_1k.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.FlowLayoutPanel2)
        Me.GroupBox1.Location = New System.Drawing.Point(726, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(398, 305)
        Me.GroupBox1.TabIndex = 122
        Me.GroupBox1.TabStop = False
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.CheckBox1)
        Me.FlowLayoutPanel2.Controls.Add(Me.CheckBox2)
        Me.FlowLayoutPanel2.Controls.Add(Me.CheckBox3)
        Me.FlowLayoutPanel2.Controls.Add(Me.CheckBox4)
        Me.FlowLayoutPanel2.Controls.Add(Me.CheckBox5)
        Me.FlowLayoutPanel2.Controls.Add(Me.CheckBox6)
        Me.FlowLayoutPanel2.Controls.Add(Me.CheckBox7)
        Me.FlowLayoutPanel2.Controls.Add(Me.CheckBox8)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label19)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label18)
        Me.FlowLayoutPanel2.Controls.Add(Me.DateTimePicker1)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label17)
        Me.FlowLayoutPanel2.Controls.Add(Me.TextBox1)
        Me.FlowLayoutPanel2.Controls.Add(Me.Button_Drukuj_Raport_Protokol)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(392, 286)
        Me.FlowLayoutPanel2.TabIndex = 7
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(3, 3)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(174, 17)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Lista zeskanowanych pozycji"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(183, 3)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(174, 17)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Text = "Pozycje spoza mastera"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(3, 26)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(174, 17)
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.Text = "Pozycje zawarte w liście master"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(183, 26)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(174, 17)
        Me.CheckBox4.TabIndex = 3
        Me.CheckBox4.Text = "Raport różnic (wzór 1)"
        Me.CheckBox4.UseVisualStyleBackColor = True
        Me.CheckBox4.Visible = False
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(3, 49)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(174, 17)
        Me.CheckBox5.TabIndex = 4
        Me.CheckBox5.Text = "Raport różnic (wzór 2)"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(183, 49)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(174, 17)
        Me.CheckBox6.TabIndex = 5
        Me.CheckBox6.Text = "Raport wykorzystanych stref"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(3, 72)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(174, 17)
        Me.CheckBox7.TabIndex = 6
        Me.CheckBox7.Text = "Raport pominiętych stref"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(183, 72)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(174, 17)
        Me.CheckBox8.TabIndex = 108
        Me.CheckBox8.Text = "Pozycje spoza mastera 2"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(3, 92)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(379, 15)
        Me.Label19.TabIndex = 11
        Me.Label19.Text = " "
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(3, 107)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(62, 23)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "Data"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(71, 110)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(168, 20)
        Me.DateTimePicker1.TabIndex = 7
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(3, 133)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(379, 15)
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "Uwagi"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(3, 151)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(379, 73)
        Me.TextBox1.TabIndex = 8
        '
        'Button_Drukuj_Raport_Protokol
        '
        Me.Button_Drukuj_Raport_Protokol.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Drukuj_Raport_Protokol.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Drukuj_Raport_Protokol.Image = My.Resources.Resources.DRUKUJ
        Me.Button_Drukuj_Raport_Protokol.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Drukuj_Raport_Protokol.Location = New System.Drawing.Point(3, 230)
        Me.Button_Drukuj_Raport_Protokol.Name = "Button_Drukuj_Raport_Protokol"
        Me.Button_Drukuj_Raport_Protokol.Size = New System.Drawing.Size(379, 43)
        Me.Button_Drukuj_Raport_Protokol.TabIndex = 107
        Me.Button_Drukuj_Raport_Protokol.Text = "Protokół"
        Me.Button_Drukuj_Raport_Protokol.UseVisualStyleBackColor = True
        '
        'TabPage9
        '
        Me.TabPage9.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.TabPage9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage9.Controls.Add(Me.DGV_Kopia)
        Me.TabPage9.Controls.Add(Me.Label16)
        Me.TabPage9.Controls.Add(Me.Label_DataKopii)
        Me.TabPage9.Controls.Add(Me.Label15)
        Me.TabPage9.Controls.Add(Me.Label14)
        Me.TabPage9.Controls.Add(Me.Button_SQL_Restore)
        Me.TabPage9.Controls.Add(Me.Button_SQL_BackUp)
        Me.TabPage9.Location = New System.Drawing.Point(4, 45)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(1154, 493)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Obsługa"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'DGV_Kopia
        '
        Me.DGV_Kopia.AccessibleName = ""
        Me.DGV_Kopia.AllowUserToAddRows = False
        Me.DGV_Kopia.AllowUserToDeleteRows = False
        Me.DGV_Kopia.AllowUserToResizeRows = False
        Me.DGV_Kopia.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.DGV_Kopia.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Kopia.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_Kopia.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Kopia.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.DGV_Kopia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Kopia.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_Kopia_Nazwa, Me.DGV_Kopia_Data, Me.DGV_Kopia_Rozmiar})
        Me.DGV_Kopia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV_Kopia.GridColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_Kopia.Location = New System.Drawing.Point(369, 39)
        Me.DGV_Kopia.Margin = New System.Windows.Forms.Padding(0)
        Me.DGV_Kopia.MultiSelect = False
        Me.DGV_Kopia.Name = "DGV_Kopia"
        Me.DGV_Kopia.ReadOnly = True
        Me.DGV_Kopia.RowHeadersVisible = False
        Me.DGV_Kopia.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGV_Kopia.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.SandyBrown
        Me.DGV_Kopia.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_Kopia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Kopia.Size = New System.Drawing.Size(545, 239)
        Me.DGV_Kopia.TabIndex = 107
        '
        'DGV_Kopia_Nazwa
        '
        Me.DGV_Kopia_Nazwa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Kopia_Nazwa.DefaultCellStyle = DataGridViewCellStyle24
        Me.DGV_Kopia_Nazwa.HeaderText = "Kopia danych"
        Me.DGV_Kopia_Nazwa.Name = "DGV_Kopia_Nazwa"
        Me.DGV_Kopia_Nazwa.ReadOnly = True
        '
        'DGV_Kopia_Data
        '
        Me.DGV_Kopia_Data.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.Format = "d"
        DataGridViewCellStyle25.NullValue = Nothing
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Kopia_Data.DefaultCellStyle = DataGridViewCellStyle25
        Me.DGV_Kopia_Data.HeaderText = "Data"
        Me.DGV_Kopia_Data.Name = "DGV_Kopia_Data"
        Me.DGV_Kopia_Data.ReadOnly = True
        Me.DGV_Kopia_Data.Width = 54
        '
        'DGV_Kopia_Rozmiar
        '
        Me.DGV_Kopia_Rozmiar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Kopia_Rozmiar.DefaultCellStyle = DataGridViewCellStyle26
        Me.DGV_Kopia_Rozmiar.HeaderText = "Rozmiar [b]"
        Me.DGV_Kopia_Rozmiar.Name = "DGV_Kopia_Rozmiar"
        Me.DGV_Kopia_Rozmiar.ReadOnly = True
        Me.DGV_Kopia_Rozmiar.Width = 84
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(20, 216)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(317, 47)
        Me.Label16.TabIndex = 106
        Me.Label16.Text = "UWAGA! Odczytanie kopii danych ZASTĄPI wszyskie dotychczasowe dane !"
        '
        'Label_DataKopii
        '
        Me.Label_DataKopii.AutoSize = True
        Me.Label_DataKopii.BackColor = System.Drawing.Color.Transparent
        Me.Label_DataKopii.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label_DataKopii.Location = New System.Drawing.Point(75, 112)
        Me.Label_DataKopii.Name = "Label_DataKopii"
        Me.Label_DataKopii.Size = New System.Drawing.Size(162, 20)
        Me.Label_DataKopii.TabIndex = 105
        Me.Label_DataKopii.Text = "Brak informacji o kopii"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(21, 92)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(202, 13)
        Me.Label15.TabIndex = 104
        Me.Label15.Text = "Poprzednia kopia była wykonana w dniu:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(366, 23)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(150, 13)
        Me.Label14.TabIndex = 102
        Me.Label14.Text = "Lista dostępnych kopii danych"
        '
        'Button_SQL_Restore
        '
        Me.Button_SQL_Restore.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_SQL_Restore.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_SQL_Restore.Enabled = False
        Me.Button_SQL_Restore.Image = My.Resources.Resources.BAZA_ODCZYTAJ_32x32
        Me.Button_SQL_Restore.Location = New System.Drawing.Point(24, 159)
        Me.Button_SQL_Restore.Name = "Button_SQL_Restore"
        Me.Button_SQL_Restore.Size = New System.Drawing.Size(208, 43)
        Me.Button_SQL_Restore.TabIndex = 101
        Me.Button_SQL_Restore.Text = "Odczytaj kopię bazy danych"
        Me.Button_SQL_Restore.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_SQL_Restore.UseVisualStyleBackColor = True
        '
        'Button_SQL_BackUp
        '
        Me.Button_SQL_BackUp.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_SQL_BackUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_SQL_BackUp.Image = My.Resources.Resources.BAZA_ZAPISZ_32x32
        Me.Button_SQL_BackUp.Location = New System.Drawing.Point(24, 39)
        Me.Button_SQL_BackUp.Name = "Button_SQL_BackUp"
        Me.Button_SQL_BackUp.Size = New System.Drawing.Size(208, 43)
        Me.Button_SQL_BackUp.TabIndex = 100
        Me.Button_SQL_BackUp.Text = "Wykonaj kopię bazy danych"
        Me.Button_SQL_BackUp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_SQL_BackUp.UseVisualStyleBackColor = True
        '
        'TabPage10
        '
        Me.TabPage10.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TabPage10.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.TabPage10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage10.Controls.Add(Me.DGV_Kontrolny)
        Me.TabPage10.Location = New System.Drawing.Point(4, 45)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(1154, 493)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "Lista skanów kontrolnych"
        '
        'DGV_Kontrolny
        '
        Me.DGV_Kontrolny.AccessibleName = ""
        Me.DGV_Kontrolny.AllowUserToAddRows = False
        Me.DGV_Kontrolny.AllowUserToDeleteRows = False
        Me.DGV_Kontrolny.AllowUserToResizeColumns = False
        Me.DGV_Kontrolny.AllowUserToResizeRows = False
        Me.DGV_Kontrolny.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Kontrolny.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_Kontrolny.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Kontrolny.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.DGV_Kontrolny.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Kontrolny.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_Kontrolny_Strefa, Me.DGV_Kontrolny_Zgodnosc, Me.DGV_Kontrolny_Ilosc, Me.DGV_Kontrolny_IloscKK, Me.DGV_Kontrolny_IloscKB})
        Me.DGV_Kontrolny.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV_Kontrolny.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV_Kontrolny.EnableHeadersVisualStyles = False
        Me.DGV_Kontrolny.GridColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_Kontrolny.Location = New System.Drawing.Point(3, 3)
        Me.DGV_Kontrolny.Margin = New System.Windows.Forms.Padding(0)
        Me.DGV_Kontrolny.MultiSelect = False
        Me.DGV_Kontrolny.Name = "DGV_Kontrolny"
        Me.DGV_Kontrolny.ReadOnly = True
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle34.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Kontrolny.RowHeadersDefaultCellStyle = DataGridViewCellStyle34
        Me.DGV_Kontrolny.RowHeadersVisible = False
        Me.DGV_Kontrolny.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGV_Kontrolny.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.SandyBrown
        Me.DGV_Kontrolny.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_Kontrolny.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Kontrolny.Size = New System.Drawing.Size(1148, 487)
        Me.DGV_Kontrolny.TabIndex = 92
        '
        'DGV_Kontrolny_Strefa
        '
        Me.DGV_Kontrolny_Strefa.DataPropertyName = "INWE_Strefa"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Kontrolny_Strefa.DefaultCellStyle = DataGridViewCellStyle27
        Me.DGV_Kontrolny_Strefa.HeaderText = "Strefa"
        Me.DGV_Kontrolny_Strefa.Name = "DGV_Kontrolny_Strefa"
        Me.DGV_Kontrolny_Strefa.ReadOnly = True
        Me.DGV_Kontrolny_Strefa.Width = 59
        '
        'DGV_Kontrolny_Zgodnosc
        '
        Me.DGV_Kontrolny_Zgodnosc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_Kontrolny_Zgodnosc.DataPropertyName = "Zgodnosc"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Kontrolny_Zgodnosc.DefaultCellStyle = DataGridViewCellStyle28
        Me.DGV_Kontrolny_Zgodnosc.HeaderText = "Zgodność"
        Me.DGV_Kontrolny_Zgodnosc.Name = "DGV_Kontrolny_Zgodnosc"
        Me.DGV_Kontrolny_Zgodnosc.ReadOnly = True
        '
        'DGV_Kontrolny_Ilosc
        '
        Me.DGV_Kontrolny_Ilosc.DataPropertyName = "Ilosc_E"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = "N3"
        DataGridViewCellStyle29.NullValue = Nothing
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Kontrolny_Ilosc.DefaultCellStyle = DataGridViewCellStyle29
        Me.DGV_Kontrolny_Ilosc.HeaderText = "Ilość"
        Me.DGV_Kontrolny_Ilosc.Name = "DGV_Kontrolny_Ilosc"
        Me.DGV_Kontrolny_Ilosc.ReadOnly = True
        Me.DGV_Kontrolny_Ilosc.Width = 53
        '
        'DGV_Kontrolny_IloscKK
        '
        Me.DGV_Kontrolny_IloscKK.DataPropertyName = "IloscKK"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle42.Format = "N3"
        DataGridViewCellStyle42.NullValue = Nothing
        DataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Kontrolny_IloscKK.DefaultCellStyle = DataGridViewCellStyle42
        Me.DGV_Kontrolny_IloscKK.HeaderText = "Ilość KK"
        Me.DGV_Kontrolny_IloscKK.Name = "DGV_Kontrolny_IloscKK"
        Me.DGV_Kontrolny_IloscKK.ReadOnly = True
        Me.DGV_Kontrolny_IloscKK.Width = 53
        '
        'DGV_Kontrolny_IloscKB
        '
        Me.DGV_Kontrolny_IloscKB.DataPropertyName = "IloscKB"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle43.Format = "N3"
        DataGridViewCellStyle43.NullValue = Nothing
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Kontrolny_IloscKB.DefaultCellStyle = DataGridViewCellStyle43
        Me.DGV_Kontrolny_IloscKB.HeaderText = "Ilość KB"
        Me.DGV_Kontrolny_IloscKB.Name = "DGV_Kontrolny_IloscKB"
        Me.DGV_Kontrolny_IloscKB.ReadOnly = True
        Me.DGV_Kontrolny_IloscKB.Width = 53
        '
        'Button_Odswiez
        '
        Me.Button_Odswiez.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button_Odswiez.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Odswiez.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Odswiez.Image = My.Resources.Resources.PIORUN
        Me.Button_Odswiez.Location = New System.Drawing.Point(109, 592)
        Me.Button_Odswiez.Name = "Button_Odswiez"
        Me.Button_Odswiez.Size = New System.Drawing.Size(91, 43)
        Me.Button_Odswiez.TabIndex = 102
        Me.Button_Odswiez.Text = "Odśwież"
        Me.Button_Odswiez.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Odswiez.UseVisualStyleBackColor = True
        '
        'TextBox_Filtruj
        '
        Me.TextBox_Filtruj.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Filtruj.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBox_Filtruj.Location = New System.Drawing.Point(206, 596)
        Me.TextBox_Filtruj.Name = "TextBox_Filtruj"
        Me.TextBox_Filtruj.Size = New System.Drawing.Size(774, 29)
        Me.TextBox_Filtruj.TabIndex = 103
        '
        'Button_Filtruj
        '
        Me.Button_Filtruj.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Filtruj.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Filtruj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Filtruj.Enabled = False
        Me.Button_Filtruj.Image = My.Resources.Resources.FILTRUJ
        Me.Button_Filtruj.Location = New System.Drawing.Point(986, 592)
        Me.Button_Filtruj.Name = "Button_Filtruj"
        Me.Button_Filtruj.Size = New System.Drawing.Size(91, 43)
        Me.Button_Filtruj.TabIndex = 105
        Me.Button_Filtruj.Text = "Filtruj"
        Me.Button_Filtruj.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Filtruj.UseVisualStyleBackColor = True
        '
        'Button_FiltrujKsuj
        '
        Me.Button_FiltrujKsuj.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_FiltrujKsuj.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_FiltrujKsuj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_FiltrujKsuj.Enabled = False
        Me.Button_FiltrujKsuj.Image = My.Resources.Resources.FILTR_SKASUJ
        Me.Button_FiltrujKsuj.Location = New System.Drawing.Point(1083, 592)
        Me.Button_FiltrujKsuj.Name = "Button_FiltrujKsuj"
        Me.Button_FiltrujKsuj.Size = New System.Drawing.Size(91, 43)
        Me.Button_FiltrujKsuj.TabIndex = 104
        Me.Button_FiltrujKsuj.Text = "Ksuj filtr"
        Me.Button_FiltrujKsuj.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_FiltrujKsuj.UseVisualStyleBackColor = True
        '
        'CheckBox_Archiwalne
        '
        Me.CheckBox_Archiwalne.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox_Archiwalne.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox_Archiwalne.Location = New System.Drawing.Point(16, 596)
        Me.CheckBox_Archiwalne.Name = "CheckBox_Archiwalne"
        Me.CheckBox_Archiwalne.Size = New System.Drawing.Size(87, 35)
        Me.CheckBox_Archiwalne.TabIndex = 106
        Me.CheckBox_Archiwalne.Text = "Pokaż archiwalne"
        Me.CheckBox_Archiwalne.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Button_Usun_Opcje
        '
        Me.Button_Usun_Opcje.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Usun_Opcje.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Usun_Opcje.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Usun_Opcje.ContextMenuStrip = Me.ContextMenuStrip_Usun_Opcje
        Me.Button_Usun_Opcje.Image = My.Resources.Resources.Grid
        Me.Button_Usun_Opcje.Location = New System.Drawing.Point(1156, 641)
        Me.Button_Usun_Opcje.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.Button_Usun_Opcje.Name = "Button_Usun_Opcje"
        Me.Button_Usun_Opcje.Size = New System.Drawing.Size(18, 43)
        Me.Button_Usun_Opcje.TabIndex = 107
        Me.Button_Usun_Opcje.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip_Usun_Opcje
        '
        Me.ContextMenuStrip_Usun_Opcje.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMI_UsunOpcjePozycja, Me.TSMI_UsunOpcjeWszystkie, Me.TSMI_UsunOpcjeZaznaczone, Me.TSMI_UsunOpcjeCalkowicie})
        Me.ContextMenuStrip_Usun_Opcje.Name = "ContextMenuStrip_Usun_Opcje"
        Me.ContextMenuStrip_Usun_Opcje.Size = New System.Drawing.Size(205, 92)
        '
        'TSMI_UsunOpcjePozycja
        '
        Me.TSMI_UsunOpcjePozycja.Name = "TSMI_UsunOpcjePozycja"
        Me.TSMI_UsunOpcjePozycja.Size = New System.Drawing.Size(204, 22)
        Me.TSMI_UsunOpcjePozycja.Text = "Usuń podświetloną pozycję"
        '
        'TSMI_UsunOpcjeWszystkie
        '
        Me.TSMI_UsunOpcjeWszystkie.Name = "TSMI_UsunOpcjeWszystkie"
        Me.TSMI_UsunOpcjeWszystkie.Size = New System.Drawing.Size(204, 22)
        Me.TSMI_UsunOpcjeWszystkie.Text = "Usuń wszystkie pozycje"
        '
        'TSMI_UsunOpcjeZaznaczone
        '
        Me.TSMI_UsunOpcjeZaznaczone.Name = "TSMI_UsunOpcjeZaznaczone"
        Me.TSMI_UsunOpcjeZaznaczone.Size = New System.Drawing.Size(204, 22)
        Me.TSMI_UsunOpcjeZaznaczone.Text = "Usuń zaznaczone"
        '
        'TSMI_UsunOpcjeCalkowicie
        '
        Me.TSMI_UsunOpcjeCalkowicie.Name = "TSMI_UsunOpcjeCalkowicie"
        Me.TSMI_UsunOpcjeCalkowicie.Size = New System.Drawing.Size(204, 22)
        Me.TSMI_UsunOpcjeCalkowicie.Text = "Usuń całkowicie"
        '
        'Timer_Odswiez
        '
        Me.Timer_Odswiez.Interval = 60000
        '
        'CheckBox_Odswiezanie
        '
        Me.CheckBox_Odswiezanie.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox_Odswiezanie.AutoSize = True
        Me.CheckBox_Odswiezanie.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox_Odswiezanie.Location = New System.Drawing.Point(332, 667)
        Me.CheckBox_Odswiezanie.Name = "CheckBox_Odswiezanie"
        Me.CheckBox_Odswiezanie.Size = New System.Drawing.Size(86, 17)
        Me.CheckBox_Odswiezanie.TabIndex = 109
        Me.CheckBox_Odswiezanie.Text = "Odświeżanie"
        Me.CheckBox_Odswiezanie.UseVisualStyleBackColor = False
        '
        'Button_checkall
        '
        Me.Button_checkall.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_checkall.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_checkall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_checkall.Image = My.Resources.Resources.CheckBox_Checked_16x16
        Me.Button_checkall.Location = New System.Drawing.Point(661, 641)
        Me.Button_checkall.Name = "Button_checkall"
        Me.Button_checkall.Size = New System.Drawing.Size(91, 43)
        Me.Button_checkall.TabIndex = 110
        Me.Button_checkall.Text = "zaznacz wszystie"
        Me.Button_checkall.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_checkall.UseVisualStyleBackColor = True
        '
        'Button_uncheckall
        '
        Me.Button_uncheckall.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_uncheckall.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_uncheckall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_uncheckall.Image = My.Resources.Resources.CheckBox_UnChecked_16x16
        Me.Button_uncheckall.Location = New System.Drawing.Point(758, 641)
        Me.Button_uncheckall.Name = "Button_uncheckall"
        Me.Button_uncheckall.Size = New System.Drawing.Size(91, 43)
        Me.Button_uncheckall.TabIndex = 111
        Me.Button_uncheckall.Text = "odznacz wszystkie"
        Me.Button_uncheckall.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_uncheckall.UseVisualStyleBackColor = True
        '
        'CheckBox_TOP100
        '
        Me.CheckBox_TOP100.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox_TOP100.AutoSize = True
        Me.CheckBox_TOP100.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox_TOP100.Checked = True
        Me.CheckBox_TOP100.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_TOP100.Location = New System.Drawing.Point(332, 644)
        Me.CheckBox_TOP100.Name = "CheckBox_TOP100"
        Me.CheckBox_TOP100.Size = New System.Drawing.Size(69, 17)
        Me.CheckBox_TOP100.TabIndex = 112
        Me.CheckBox_TOP100.Text = "TOP 100"
        Me.CheckBox_TOP100.UseVisualStyleBackColor = False
        '
        'DGV_Kolektory_Archiwalny
        '
        Me.DGV_Kolektory_Archiwalny.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.DGV_Kolektory_Archiwalny.DataPropertyName = "INWK_Archiwalny"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.NullValue = False
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Kolektory_Archiwalny.DefaultCellStyle = DataGridViewCellStyle9
        Me.DGV_Kolektory_Archiwalny.HeaderText = "A"
        Me.DGV_Kolektory_Archiwalny.Name = "DGV_Kolektory_Archiwalny"
        Me.DGV_Kolektory_Archiwalny.ReadOnly = True
        Me.DGV_Kolektory_Archiwalny.Width = 5
        '
        'DGV_Kolektory_ID
        '
        Me.DGV_Kolektory_ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Kolektory_ID.DataPropertyName = "INWK_ID"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Kolektory_ID.DefaultCellStyle = DataGridViewCellStyle10
        Me.DGV_Kolektory_ID.HeaderText = "ID"
        Me.DGV_Kolektory_ID.Name = "DGV_Kolektory_ID"
        Me.DGV_Kolektory_ID.ReadOnly = True
        Me.DGV_Kolektory_ID.Width = 42
        '
        'DGV_Kolektory_Numer
        '
        Me.DGV_Kolektory_Numer.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Kolektory_Numer.DataPropertyName = "INWK_Numer"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N0"
        DataGridViewCellStyle11.NullValue = Nothing
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Kolektory_Numer.DefaultCellStyle = DataGridViewCellStyle11
        Me.DGV_Kolektory_Numer.HeaderText = "Numer kolektora"
        Me.DGV_Kolektory_Numer.Name = "DGV_Kolektory_Numer"
        Me.DGV_Kolektory_Numer.ReadOnly = True
        '
        'DGV_Kolektory_Opis
        '
        Me.DGV_Kolektory_Opis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_Kolektory_Opis.DataPropertyName = "INWK_Opis"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Kolektory_Opis.DefaultCellStyle = DataGridViewCellStyle12
        Me.DGV_Kolektory_Opis.HeaderText = "Opis / Uwagi"
        Me.DGV_Kolektory_Opis.Name = "DGV_Kolektory_Opis"
        Me.DGV_Kolektory_Opis.ReadOnly = True
        '
        'DGV_Lista_Stref_Archiwalny
        '
        Me.DGV_Lista_Stref_Archiwalny.DataPropertyName = "INWS_Archiwalny"
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle53.NullValue = False
        DataGridViewCellStyle53.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Lista_Stref_Archiwalny.DefaultCellStyle = DataGridViewCellStyle53
        Me.DGV_Lista_Stref_Archiwalny.HeaderText = "A"
        Me.DGV_Lista_Stref_Archiwalny.Name = "DGV_Lista_Stref_Archiwalny"
        Me.DGV_Lista_Stref_Archiwalny.ReadOnly = True
        Me.DGV_Lista_Stref_Archiwalny.Width = 5
        '
        'DGV_Lista_Stref_Check
        '
        Me.DGV_Lista_Stref_Check.HeaderText = "K"
        Me.DGV_Lista_Stref_Check.Name = "DGV_Lista_Stref_Check"
        Me.DGV_Lista_Stref_Check.ReadOnly = True
        Me.DGV_Lista_Stref_Check.ToolTipText = "Zaznacz do skasowania"
        Me.DGV_Lista_Stref_Check.Width = 19
        '
        'DGV_Lista_Stref_ID
        '
        Me.DGV_Lista_Stref_ID.DataPropertyName = "INWS_ID"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Lista_Stref_ID.DefaultCellStyle = DataGridViewCellStyle18
        Me.DGV_Lista_Stref_ID.HeaderText = "ID"
        Me.DGV_Lista_Stref_ID.Name = "DGV_Lista_Stref_ID"
        Me.DGV_Lista_Stref_ID.ReadOnly = True
        Me.DGV_Lista_Stref_ID.Width = 42
        '
        'DGV_Lista_Stref_Numer
        '
        Me.DGV_Lista_Stref_Numer.DataPropertyName = "INWS_Numer"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Lista_Stref_Numer.DefaultCellStyle = DataGridViewCellStyle16
        Me.DGV_Lista_Stref_Numer.HeaderText = "Numer strefy"
        Me.DGV_Lista_Stref_Numer.Name = "DGV_Lista_Stref_Numer"
        Me.DGV_Lista_Stref_Numer.ReadOnly = True
        Me.DGV_Lista_Stref_Numer.Width = 83
        '
        'DGV_Lista_Stref_OD
        '
        Me.DGV_Lista_Stref_OD.DataPropertyName = "INWS_od"
        Me.DGV_Lista_Stref_OD.HeaderText = "Numer od"
        Me.DGV_Lista_Stref_OD.Name = "DGV_Lista_Stref_OD"
        Me.DGV_Lista_Stref_OD.ReadOnly = True
        Me.DGV_Lista_Stref_OD.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Lista_Stref_OD.Width = 71
        '
        'DGV_Lista_Stref_DO
        '
        Me.DGV_Lista_Stref_DO.DataPropertyName = "INWS_do"
        Me.DGV_Lista_Stref_DO.HeaderText = "Numer do"
        Me.DGV_Lista_Stref_DO.Name = "DGV_Lista_Stref_DO"
        Me.DGV_Lista_Stref_DO.ReadOnly = True
        Me.DGV_Lista_Stref_DO.Width = 71
        '
        'DGV_Lista_Stref_EAN
        '
        Me.DGV_Lista_Stref_EAN.DataPropertyName = "INWS_KodStrefy"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Lista_Stref_EAN.DefaultCellStyle = DataGridViewCellStyle20
        Me.DGV_Lista_Stref_EAN.HeaderText = "Kod strefy"
        Me.DGV_Lista_Stref_EAN.Name = "DGV_Lista_Stref_EAN"
        Me.DGV_Lista_Stref_EAN.ReadOnly = True
        Me.DGV_Lista_Stref_EAN.Width = 72
        '
        'DGV_Lista_Stref_Opis
        '
        Me.DGV_Lista_Stref_Opis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_Lista_Stref_Opis.DataPropertyName = "INWS_Opis"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Lista_Stref_Opis.DefaultCellStyle = DataGridViewCellStyle19
        Me.DGV_Lista_Stref_Opis.HeaderText = "Opis strefy"
        Me.DGV_Lista_Stref_Opis.Name = "DGV_Lista_Stref_Opis"
        Me.DGV_Lista_Stref_Opis.ReadOnly = True
        '
        'DGV_Lista_Stref_ile
        '
        Me.DGV_Lista_Stref_ile.DataPropertyName = "DGV_Lista_Stref_ile"
        Me.DGV_Lista_Stref_ile.HeaderText = "Sztuk policzonych"
        Me.DGV_Lista_Stref_ile.Name = "DGV_Lista_Stref_ile"
        Me.DGV_Lista_Stref_ile.ReadOnly = True
        '
        'DGV_Lista_Osob_Archiwalny
        '
        Me.DGV_Lista_Osob_Archiwalny.DataPropertyName = "INWO_Archiwalny"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.NullValue = False
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Lista_Osob_Archiwalny.DefaultCellStyle = DataGridViewCellStyle32
        Me.DGV_Lista_Osob_Archiwalny.HeaderText = "A"
        Me.DGV_Lista_Osob_Archiwalny.Name = "DGV_Lista_Osob_Archiwalny"
        Me.DGV_Lista_Osob_Archiwalny.ReadOnly = True
        Me.DGV_Lista_Osob_Archiwalny.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Lista_Osob_Archiwalny.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DGV_Lista_Osob_Archiwalny.ToolTipText = "Archiwalny"
        Me.DGV_Lista_Osob_Archiwalny.Width = 5
        '
        'DGV_Lista_Osob_ID
        '
        Me.DGV_Lista_Osob_ID.DataPropertyName = "INWO_ID"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Lista_Osob_ID.DefaultCellStyle = DataGridViewCellStyle33
        Me.DGV_Lista_Osob_ID.HeaderText = "ID"
        Me.DGV_Lista_Osob_ID.Name = "DGV_Lista_Osob_ID"
        Me.DGV_Lista_Osob_ID.ReadOnly = True
        Me.DGV_Lista_Osob_ID.Width = 42
        '
        'DGV_Lista_Osob_Nazwisko
        '
        Me.DGV_Lista_Osob_Nazwisko.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_Lista_Osob_Nazwisko.DataPropertyName = "INWO_Nazwisko"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Lista_Osob_Nazwisko.DefaultCellStyle = DataGridViewCellStyle36
        Me.DGV_Lista_Osob_Nazwisko.HeaderText = "Nazwisko i imię"
        Me.DGV_Lista_Osob_Nazwisko.Name = "DGV_Lista_Osob_Nazwisko"
        Me.DGV_Lista_Osob_Nazwisko.ReadOnly = True
        '
        'DGV_Lista_Osob_Dokument
        '
        Me.DGV_Lista_Osob_Dokument.DataPropertyName = "INWO_NrDok"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Lista_Osob_Dokument.DefaultCellStyle = DataGridViewCellStyle37
        Me.DGV_Lista_Osob_Dokument.HeaderText = "Nr dokumentu"
        Me.DGV_Lista_Osob_Dokument.Name = "DGV_Lista_Osob_Dokument"
        Me.DGV_Lista_Osob_Dokument.ReadOnly = True
        Me.DGV_Lista_Osob_Dokument.Width = 90
        '
        'DGV_Lista_Osob_Strefa
        '
        Me.DGV_Lista_Osob_Strefa.DataPropertyName = "INWO_Strefa"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Lista_Osob_Strefa.DefaultCellStyle = DataGridViewCellStyle38
        Me.DGV_Lista_Osob_Strefa.HeaderText = "Strefa"
        Me.DGV_Lista_Osob_Strefa.Name = "DGV_Lista_Osob_Strefa"
        Me.DGV_Lista_Osob_Strefa.ReadOnly = True
        Me.DGV_Lista_Osob_Strefa.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Lista_Osob_Strefa.Visible = False
        Me.DGV_Lista_Osob_Strefa.Width = 59
        '
        'DGV_Lista_Osob_Kolektor
        '
        Me.DGV_Lista_Osob_Kolektor.DataPropertyName = "INWO_Kolektor"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Lista_Osob_Kolektor.DefaultCellStyle = DataGridViewCellStyle39
        Me.DGV_Lista_Osob_Kolektor.HeaderText = "Kolektor"
        Me.DGV_Lista_Osob_Kolektor.Name = "DGV_Lista_Osob_Kolektor"
        Me.DGV_Lista_Osob_Kolektor.ReadOnly = True
        Me.DGV_Lista_Osob_Kolektor.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Lista_Osob_Kolektor.Width = 70
        '
        'DGV_Lista_Osob_OD
        '
        Me.DGV_Lista_Osob_OD.DataPropertyName = "INWO_Start"
        Me.DGV_Lista_Osob_OD.HeaderText = "Start"
        Me.DGV_Lista_Osob_OD.Name = "DGV_Lista_Osob_OD"
        Me.DGV_Lista_Osob_OD.ReadOnly = True
        Me.DGV_Lista_Osob_OD.Width = 53
        '
        'DGV_Lista_Osob_do
        '
        Me.DGV_Lista_Osob_do.DataPropertyName = "INWO_Koniec"
        Me.DGV_Lista_Osob_do.HeaderText = "Koniec"
        Me.DGV_Lista_Osob_do.Name = "DGV_Lista_Osob_do"
        Me.DGV_Lista_Osob_do.ReadOnly = True
        Me.DGV_Lista_Osob_do.Width = 64
        '
        'DGV_Lista_Osob_stref
        '
        Me.DGV_Lista_Osob_stref.DataPropertyName = "INWO_Stref"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DGV_Lista_Osob_stref.DefaultCellStyle = DataGridViewCellStyle40
        Me.DGV_Lista_Osob_stref.HeaderText = "Stref zeskanowanych"
        Me.DGV_Lista_Osob_stref.Name = "DGV_Lista_Osob_stref"
        Me.DGV_Lista_Osob_stref.ReadOnly = True
        Me.DGV_Lista_Osob_stref.Width = 122
        '
        'DGV_Lista_Osob_skanow
        '
        Me.DGV_Lista_Osob_skanow.DataPropertyName = "INWO_Skanow"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DGV_Lista_Osob_skanow.DefaultCellStyle = DataGridViewCellStyle44
        Me.DGV_Lista_Osob_skanow.HeaderText = "Il.Skanów"
        Me.DGV_Lista_Osob_skanow.Name = "DGV_Lista_Osob_skanow"
        Me.DGV_Lista_Osob_skanow.ReadOnly = True
        Me.DGV_Lista_Osob_skanow.Width = 78
        '
        'DGV_Lista_Osob_srednia
        '
        Me.DGV_Lista_Osob_srednia.DataPropertyName = "INWO_szybkosc"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DGV_Lista_Osob_srednia.DefaultCellStyle = DataGridViewCellStyle46
        Me.DGV_Lista_Osob_srednia.HeaderText = "Skanów / h"
        Me.DGV_Lista_Osob_srednia.Name = "DGV_Lista_Osob_srednia"
        Me.DGV_Lista_Osob_srednia.ReadOnly = True
        Me.DGV_Lista_Osob_srednia.Width = 72
        '
        'DGV_Master_Archiwalny
        '
        Me.DGV_Master_Archiwalny.DataPropertyName = "INWM_Archiwalny"
        Me.DGV_Master_Archiwalny.HeaderText = "A"
        Me.DGV_Master_Archiwalny.Name = "DGV_Master_Archiwalny"
        Me.DGV_Master_Archiwalny.Width = 5
        '
        'DGV_Master_Check
        '
        Me.DGV_Master_Check.HeaderText = "K"
        Me.DGV_Master_Check.Name = "DGV_Master_Check"
        Me.DGV_Master_Check.ToolTipText = "Zaznacz do skasowania"
        Me.DGV_Master_Check.Width = 19
        '
        'DGV_Master_ID
        '
        Me.DGV_Master_ID.DataPropertyName = "INWM_ID"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Master_ID.DefaultCellStyle = DataGridViewCellStyle22
        Me.DGV_Master_ID.HeaderText = "ID"
        Me.DGV_Master_ID.Name = "DGV_Master_ID"
        Me.DGV_Master_ID.Width = 42
        '
        'DGV_Master_KOD1
        '
        Me.DGV_Master_KOD1.DataPropertyName = "INWM_KOD1"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle47.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Master_KOD1.DefaultCellStyle = DataGridViewCellStyle47
        Me.DGV_Master_KOD1.HeaderText = "KOD 1"
        Me.DGV_Master_KOD1.Name = "DGV_Master_KOD1"
        Me.DGV_Master_KOD1.Width = 53
        '
        'DGV_Master_KOD2
        '
        Me.DGV_Master_KOD2.DataPropertyName = "INWM_KOD2"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle48.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Master_KOD2.DefaultCellStyle = DataGridViewCellStyle48
        Me.DGV_Master_KOD2.HeaderText = "KOD 2"
        Me.DGV_Master_KOD2.Name = "DGV_Master_KOD2"
        Me.DGV_Master_KOD2.Width = 53
        '
        'DGV_Master_Nazwa
        '
        Me.DGV_Master_Nazwa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_Master_Nazwa.DataPropertyName = "INWM_Nazwa"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle49.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Master_Nazwa.DefaultCellStyle = DataGridViewCellStyle49
        Me.DGV_Master_Nazwa.HeaderText = "Nazwa towaru"
        Me.DGV_Master_Nazwa.Name = "DGV_Master_Nazwa"
        '
        'DGV_Master_Ilosc
        '
        Me.DGV_Master_Ilosc.DataPropertyName = "INWM_Ilosc"
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle54.Format = "N3"
        DataGridViewCellStyle54.NullValue = Nothing
        DataGridViewCellStyle54.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Master_Ilosc.DefaultCellStyle = DataGridViewCellStyle54
        Me.DGV_Master_Ilosc.HeaderText = "Ilość wg komputera"
        Me.DGV_Master_Ilosc.Name = "DGV_Master_Ilosc"
        Me.DGV_Master_Ilosc.Width = 113
        '
        'DGV_Master_Cena
        '
        Me.DGV_Master_Cena.DataPropertyName = "INWM_Cena"
        Me.DGV_Master_Cena.HeaderText = "Cena"
        Me.DGV_Master_Cena.Name = "DGV_Master_Cena"
        Me.DGV_Master_Cena.Visible = False
        Me.DGV_Master_Cena.Width = 56
        '
        'DGV_Master_Data
        '
        Me.DGV_Master_Data.DataPropertyName = "INWM_DATA"
        DataGridViewCellStyle55.NullValue = Nothing
        Me.DGV_Master_Data.DefaultCellStyle = DataGridViewCellStyle55
        Me.DGV_Master_Data.HeaderText = "Data"
        Me.DGV_Master_Data.Name = "DGV_Master_Data"
        Me.DGV_Master_Data.Visible = False
        Me.DGV_Master_Data.Width = 77
        '
        'DGV_Master_Dwaznosci
        '
        Me.DGV_Master_Dwaznosci.DataPropertyName = "INWM_DATWZ"
        DataGridViewCellStyle56.NullValue = Nothing
        Me.DGV_Master_Dwaznosci.DefaultCellStyle = DataGridViewCellStyle56
        Me.DGV_Master_Dwaznosci.HeaderText = "D.ważności"
        Me.DGV_Master_Dwaznosci.Name = "DGV_Master_Dwaznosci"
        Me.DGV_Master_Dwaznosci.Visible = False
        Me.DGV_Master_Dwaznosci.Width = 86
        '
        'DGV_Inwent_Archiwalny
        '
        Me.DGV_Inwent_Archiwalny.DataPropertyName = "INWE_Archiwalny"
        Me.DGV_Inwent_Archiwalny.HeaderText = "A"
        Me.DGV_Inwent_Archiwalny.Name = "DGV_Inwent_Archiwalny"
        Me.DGV_Inwent_Archiwalny.ReadOnly = True
        Me.DGV_Inwent_Archiwalny.Width = 5
        '
        'DGV_Inwent_Check
        '
        Me.DGV_Inwent_Check.HeaderText = "K"
        Me.DGV_Inwent_Check.Name = "DGV_Inwent_Check"
        Me.DGV_Inwent_Check.ReadOnly = True
        Me.DGV_Inwent_Check.ToolTipText = "Zaznacz do skasowania"
        Me.DGV_Inwent_Check.Width = 19
        '
        'DGV_Inwent_ID
        '
        Me.DGV_Inwent_ID.DataPropertyName = "INWE_ID"
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle57.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Inwent_ID.DefaultCellStyle = DataGridViewCellStyle57
        Me.DGV_Inwent_ID.HeaderText = "ID"
        Me.DGV_Inwent_ID.Name = "DGV_Inwent_ID"
        Me.DGV_Inwent_ID.ReadOnly = True
        Me.DGV_Inwent_ID.Width = 42
        '
        'DGV_Inwent_KOD1
        '
        Me.DGV_Inwent_KOD1.DataPropertyName = "INWE_KOD1"
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle58.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Inwent_KOD1.DefaultCellStyle = DataGridViewCellStyle58
        Me.DGV_Inwent_KOD1.HeaderText = "KOD 1"
        Me.DGV_Inwent_KOD1.Name = "DGV_Inwent_KOD1"
        Me.DGV_Inwent_KOD1.ReadOnly = True
        Me.DGV_Inwent_KOD1.Width = 53
        '
        'DGV_Inwent_KOD2
        '
        Me.DGV_Inwent_KOD2.DataPropertyName = "INWE_KOD2"
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle59.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Inwent_KOD2.DefaultCellStyle = DataGridViewCellStyle59
        Me.DGV_Inwent_KOD2.HeaderText = "KOD 2"
        Me.DGV_Inwent_KOD2.Name = "DGV_Inwent_KOD2"
        Me.DGV_Inwent_KOD2.ReadOnly = True
        Me.DGV_Inwent_KOD2.Width = 53
        '
        'DGV_Inwent_Nazwa
        '
        Me.DGV_Inwent_Nazwa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_Inwent_Nazwa.DataPropertyName = "INWE_Nazwa"
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle60.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Inwent_Nazwa.DefaultCellStyle = DataGridViewCellStyle60
        Me.DGV_Inwent_Nazwa.HeaderText = "Nazwa"
        Me.DGV_Inwent_Nazwa.Name = "DGV_Inwent_Nazwa"
        Me.DGV_Inwent_Nazwa.ReadOnly = True
        '
        'DGV_Inwent_Ilosc
        '
        Me.DGV_Inwent_Ilosc.DataPropertyName = "INWE_Ilosc"
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle61.Format = "N3"
        DataGridViewCellStyle61.NullValue = Nothing
        DataGridViewCellStyle61.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Inwent_Ilosc.DefaultCellStyle = DataGridViewCellStyle61
        Me.DGV_Inwent_Ilosc.HeaderText = "Ilość"
        Me.DGV_Inwent_Ilosc.Name = "DGV_Inwent_Ilosc"
        Me.DGV_Inwent_Ilosc.ReadOnly = True
        Me.DGV_Inwent_Ilosc.Width = 53
        '
        'DGV_Inwent_Strefa
        '
        Me.DGV_Inwent_Strefa.DataPropertyName = "INWE_Strefa"
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle62.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Inwent_Strefa.DefaultCellStyle = DataGridViewCellStyle62
        Me.DGV_Inwent_Strefa.HeaderText = "Strefa"
        Me.DGV_Inwent_Strefa.Name = "DGV_Inwent_Strefa"
        Me.DGV_Inwent_Strefa.ReadOnly = True
        Me.DGV_Inwent_Strefa.Width = 59
        '
        'DGV_Inwent_Strefa2
        '
        Me.DGV_Inwent_Strefa2.DataPropertyName = "INWE_Strefa2"
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle63.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Inwent_Strefa2.DefaultCellStyle = DataGridViewCellStyle63
        Me.DGV_Inwent_Strefa2.HeaderText = "Strefa kli"
        Me.DGV_Inwent_Strefa2.Name = "DGV_Inwent_Strefa2"
        Me.DGV_Inwent_Strefa2.ReadOnly = True
        '
        'DGV_Inwent_Kolektor
        '
        Me.DGV_Inwent_Kolektor.DataPropertyName = "INWE_Kolektor"
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle64.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Inwent_Kolektor.DefaultCellStyle = DataGridViewCellStyle64
        Me.DGV_Inwent_Kolektor.HeaderText = "Kolektor"
        Me.DGV_Inwent_Kolektor.Name = "DGV_Inwent_Kolektor"
        Me.DGV_Inwent_Kolektor.ReadOnly = True
        Me.DGV_Inwent_Kolektor.Width = 70
        '
        'DGV_Inwent_Osoba
        '
        Me.DGV_Inwent_Osoba.DataPropertyName = "INWE_Osoba"
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle65.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Inwent_Osoba.DefaultCellStyle = DataGridViewCellStyle65
        Me.DGV_Inwent_Osoba.HeaderText = "Osoba"
        Me.DGV_Inwent_Osoba.Name = "DGV_Inwent_Osoba"
        Me.DGV_Inwent_Osoba.ReadOnly = True
        Me.DGV_Inwent_Osoba.Width = 62
        '
        'DGV_Inwent_Cena
        '
        Me.DGV_Inwent_Cena.DataPropertyName = "INWE_Cena"
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle52.Format = "N2"
        DataGridViewCellStyle52.NullValue = Nothing
        DataGridViewCellStyle52.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Inwent_Cena.DefaultCellStyle = DataGridViewCellStyle52
        Me.DGV_Inwent_Cena.HeaderText = "Cena"
        Me.DGV_Inwent_Cena.Name = "DGV_Inwent_Cena"
        Me.DGV_Inwent_Cena.ReadOnly = True
        Me.DGV_Inwent_Cena.Visible = False
        Me.DGV_Inwent_Cena.Width = 56
        '
        'DGV_Inwent_INWE_kr_kod
        '
        Me.DGV_Inwent_INWE_kr_kod.DataPropertyName = "INWE_kr_kod"
        Me.DGV_Inwent_INWE_kr_kod.HeaderText = "Rodzaj"
        Me.DGV_Inwent_INWE_kr_kod.Name = "DGV_Inwent_INWE_kr_kod"
        Me.DGV_Inwent_INWE_kr_kod.ReadOnly = True
        Me.DGV_Inwent_INWE_kr_kod.Visible = False
        '
        'DGV_Inwent_INWE_Skan_Po
        '
        Me.DGV_Inwent_INWE_Skan_Po.DataPropertyName = "INWE_Skan_Po"
        Me.DGV_Inwent_INWE_Skan_Po.HeaderText = "Skan po"
        Me.DGV_Inwent_INWE_Skan_Po.Name = "DGV_Inwent_INWE_Skan_Po"
        Me.DGV_Inwent_INWE_Skan_Po.ReadOnly = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1186, 721)
        Me.Controls.Add(Me.CheckBox_TOP100)
        Me.Controls.Add(Me.Button_uncheckall)
        Me.Controls.Add(Me.Button_checkall)
        Me.Controls.Add(Me.CheckBox_Odswiezanie)
        Me.Controls.Add(Me.Button_Usun_Opcje)
        Me.Controls.Add(Me.CheckBox_Archiwalne)
        Me.Controls.Add(Me.Button_Filtruj)
        Me.Controls.Add(Me.Button_FiltrujKsuj)
        Me.Controls.Add(Me.TextBox_Filtruj)
        Me.Controls.Add(Me.Button_Odswiez)
        Me.Controls.Add(Me.Label_Wybrana_Inw)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button_Kopiuj)
        Me.Controls.Add(Me.Button_Eksport)
        Me.Controls.Add(Me.Button_Import)
        Me.Controls.Add(Me.Button_Usun)
        Me.Controls.Add(Me.Button_Edytuj)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button_Dodaj)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "BelroVio"
        Me.Controls.SetChildIndex(Me.Button_Dodaj, 0)
        Me.Controls.SetChildIndex(Me.TabControl1, 0)
        Me.Controls.SetChildIndex(Me.Button_Edytuj, 0)
        Me.Controls.SetChildIndex(Me.Button_Usun, 0)
        Me.Controls.SetChildIndex(Me.Button_Import, 0)
        Me.Controls.SetChildIndex(Me.Button_Eksport, 0)
        Me.Controls.SetChildIndex(Me.Button_Kopiuj, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label_Wybrana_Inw, 0)
        Me.Controls.SetChildIndex(Me.Button_Odswiez, 0)
        Me.Controls.SetChildIndex(Me.TextBox_Filtruj, 0)
        Me.Controls.SetChildIndex(Me.Button_FiltrujKsuj, 0)
        Me.Controls.SetChildIndex(Me.Button_Filtruj, 0)
        Me.Controls.SetChildIndex(Me.CheckBox_Archiwalne, 0)
        Me.Controls.SetChildIndex(Me.Button_Usun_Opcje, 0)
        Me.Controls.SetChildIndex(Me.CheckBox_Odswiezanie, 0)
        Me.Controls.SetChildIndex(Me.Button_checkall, 0)
        Me.Controls.SetChildIndex(Me.Button_uncheckall, 0)
        Me.Controls.SetChildIndex(Me.CheckBox_TOP100, 0)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        CType(Me.DGV_Lista_INW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.DGV_DaneOgolne, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        CType(Me.DGV_Kolektory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.DGV_Lista_Stref, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        CType(Me.DGV_Lista_Osob, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.DGV_Master, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.DGV_Inwent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        CType(Me.DGV_Kopia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage10.ResumeLayout(False)
        CType(Me.DGV_Kontrolny, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_Usun_Opcje.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
