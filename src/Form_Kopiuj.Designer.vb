<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Kopiuj
    Inherits JK_Biblioteka_3_5.Form_Pusta

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Kopiuj))
        Me.Button_Zamknij = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.DGV_Lista_INW = New System.Windows.Forms.DataGridView()
        Me.DGV_Lista_INW_Archiwalny = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DGV_Lista_INW_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Lista_INW_Kod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Lista_INW_Firma = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Lista_INW_Adres = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Lista_INW_Data = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Lista_INW_Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV_Lista_INW_DataZamkniecia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button_Kopiuj = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label_Co_kopiowac = New System.Windows.Forms.Label()
        Me.CheckBox_Archiwalne = New System.Windows.Forms.CheckBox()
        Me.Button_Filtruj = New System.Windows.Forms.Button()
        Me.Button_FiltrujKsuj = New System.Windows.Forms.Button()
        Me.TextBox_Filtruj = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.DGV_Lista_INW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button_Zamknij
        '
        Me.Button_Zamknij.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Zamknij.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Zamknij.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Zamknij.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_Zamknij.Image = My.Resources.Resources.ZAMKNIJ
        Me.Button_Zamknij.Location = New System.Drawing.Point(698, 402)
        Me.Button_Zamknij.Name = "Button_Zamknij"
        Me.Button_Zamknij.Size = New System.Drawing.Size(91, 43)
        Me.Button_Zamknij.TabIndex = 115
        Me.Button_Zamknij.Text = "Zamknij"
        Me.Button_Zamknij.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Zamknij.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Title = "Wybierz plik do zaimportowania"
        '
        'DGV_Lista_INW
        '
        Me.DGV_Lista_INW.AccessibleName = ""
        Me.DGV_Lista_INW.AllowUserToAddRows = False
        Me.DGV_Lista_INW.AllowUserToDeleteRows = False
        Me.DGV_Lista_INW.AllowUserToResizeRows = False
        Me.DGV_Lista_INW.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.DGV_Lista_INW.BackgroundColor = System.Drawing.Color.White
        Me.DGV_Lista_INW.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV_Lista_INW.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Lista_INW.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_Lista_INW.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_Lista_INW.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_Lista_INW_Archiwalny, Me.DGV_Lista_INW_ID, Me.DGV_Lista_INW_Kod, Me.DGV_Lista_INW_Firma, Me.DGV_Lista_INW_Adres, Me.DGV_Lista_INW_Data, Me.DGV_Lista_INW_Status, Me.DGV_Lista_INW_DataZamkniecia})
        Me.DGV_Lista_INW.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV_Lista_INW.GridColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DGV_Lista_INW.Location = New System.Drawing.Point(15, 31)
        Me.DGV_Lista_INW.Margin = New System.Windows.Forms.Padding(0)
        Me.DGV_Lista_INW.MultiSelect = False
        Me.DGV_Lista_INW.Name = "DGV_Lista_INW"
        Me.DGV_Lista_INW.ReadOnly = True
        Me.DGV_Lista_INW.RowHeadersVisible = False
        Me.DGV_Lista_INW.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGV_Lista_INW.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.SandyBrown
        Me.DGV_Lista_INW.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DGV_Lista_INW.RowTemplate.Height = 18
        Me.DGV_Lista_INW.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Lista_INW.Size = New System.Drawing.Size(774, 319)
        Me.DGV_Lista_INW.TabIndex = 123
        '
        'DGV_Lista_INW_Archiwalny
        '
        Me.DGV_Lista_INW_Archiwalny.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.DGV_Lista_INW_Archiwalny.DataPropertyName = "INW_Archiwalny"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.NullValue = False
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Lista_INW_Archiwalny.DefaultCellStyle = DataGridViewCellStyle2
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
        Me.DGV_Lista_INW_ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Lista_INW_ID.DataPropertyName = "INW_ID"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Lista_INW_ID.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGV_Lista_INW_ID.HeaderText = "ID"
        Me.DGV_Lista_INW_ID.Name = "DGV_Lista_INW_ID"
        Me.DGV_Lista_INW_ID.ReadOnly = True
        Me.DGV_Lista_INW_ID.Width = 42
        '
        'DGV_Lista_INW_Kod
        '
        Me.DGV_Lista_INW_Kod.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Lista_INW_Kod.DataPropertyName = "INW_Kod"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Lista_INW_Kod.DefaultCellStyle = DataGridViewCellStyle4
        Me.DGV_Lista_INW_Kod.HeaderText = "Kod"
        Me.DGV_Lista_INW_Kod.Name = "DGV_Lista_INW_Kod"
        Me.DGV_Lista_INW_Kod.ReadOnly = True
        Me.DGV_Lista_INW_Kod.Width = 50
        '
        'DGV_Lista_INW_Firma
        '
        Me.DGV_Lista_INW_Firma.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_Lista_INW_Firma.DataPropertyName = "INW_Firma"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Lista_INW_Firma.DefaultCellStyle = DataGridViewCellStyle5
        Me.DGV_Lista_INW_Firma.HeaderText = "Nazwa firmy"
        Me.DGV_Lista_INW_Firma.Name = "DGV_Lista_INW_Firma"
        Me.DGV_Lista_INW_Firma.ReadOnly = True
        '
        'DGV_Lista_INW_Adres
        '
        Me.DGV_Lista_INW_Adres.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGV_Lista_INW_Adres.DataPropertyName = "INW_Adres"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Lista_INW_Adres.DefaultCellStyle = DataGridViewCellStyle6
        Me.DGV_Lista_INW_Adres.HeaderText = "Adres inwentaryzacji"
        Me.DGV_Lista_INW_Adres.Name = "DGV_Lista_INW_Adres"
        Me.DGV_Lista_INW_Adres.ReadOnly = True
        '
        'DGV_Lista_INW_Data
        '
        Me.DGV_Lista_INW_Data.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Lista_INW_Data.DataPropertyName = "INW_DataRozp"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle7.Format = "d"
        DataGridViewCellStyle7.NullValue = Nothing
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Lista_INW_Data.DefaultCellStyle = DataGridViewCellStyle7
        Me.DGV_Lista_INW_Data.HeaderText = "Data rozpoczęcia"
        Me.DGV_Lista_INW_Data.Name = "DGV_Lista_INW_Data"
        Me.DGV_Lista_INW_Data.ReadOnly = True
        Me.DGV_Lista_INW_Data.Width = 104
        '
        'DGV_Lista_INW_Status
        '
        Me.DGV_Lista_INW_Status.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Lista_INW_Status.DataPropertyName = "INW_STATUS"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Lista_INW_Status.DefaultCellStyle = DataGridViewCellStyle8
        Me.DGV_Lista_INW_Status.HeaderText = "Status"
        Me.DGV_Lista_INW_Status.Name = "DGV_Lista_INW_Status"
        Me.DGV_Lista_INW_Status.ReadOnly = True
        Me.DGV_Lista_INW_Status.Width = 61
        '
        'DGV_Lista_INW_DataZamkniecia
        '
        Me.DGV_Lista_INW_DataZamkniecia.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGV_Lista_INW_DataZamkniecia.DataPropertyName = "INW_DataZak"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle9.Format = "d"
        DataGridViewCellStyle9.NullValue = Nothing
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Lista_INW_DataZamkniecia.DefaultCellStyle = DataGridViewCellStyle9
        Me.DGV_Lista_INW_DataZamkniecia.HeaderText = "Data zakończenia"
        Me.DGV_Lista_INW_DataZamkniecia.Name = "DGV_Lista_INW_DataZamkniecia"
        Me.DGV_Lista_INW_DataZamkniecia.ReadOnly = True
        Me.DGV_Lista_INW_DataZamkniecia.Width = 107
        '
        'Button_Kopiuj
        '
        Me.Button_Kopiuj.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Kopiuj.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Kopiuj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Kopiuj.Enabled = False
        Me.Button_Kopiuj.Image = My.Resources.Resources.Kopiu
        Me.Button_Kopiuj.Location = New System.Drawing.Point(572, 402)
        Me.Button_Kopiuj.Name = "Button_Kopiuj"
        Me.Button_Kopiuj.Size = New System.Drawing.Size(120, 43)
        Me.Button_Kopiuj.TabIndex = 124
        Me.Button_Kopiuj.Text = "Kopiuj z ..."
        Me.Button_Kopiuj.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Kopiuj.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(12, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(200, 13)
        Me.Label4.TabIndex = 110
        Me.Label4.Text = "Wskaż z której inwentaryzacji skopiować"
        '
        'Label_Co_kopiowac
        '
        Me.Label_Co_kopiowac.AutoSize = True
        Me.Label_Co_kopiowac.BackColor = System.Drawing.Color.Transparent
        Me.Label_Co_kopiowac.Location = New System.Drawing.Point(218, 9)
        Me.Label_Co_kopiowac.Name = "Label_Co_kopiowac"
        Me.Label_Co_kopiowac.Size = New System.Drawing.Size(44, 13)
        Me.Label_Co_kopiowac.TabIndex = 125
        Me.Label_Co_kopiowac.Text = "element"
        '
        'CheckBox_Archiwalne
        '
        Me.CheckBox_Archiwalne.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox_Archiwalne.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox_Archiwalne.Location = New System.Drawing.Point(15, 407)
        Me.CheckBox_Archiwalne.Name = "CheckBox_Archiwalne"
        Me.CheckBox_Archiwalne.Size = New System.Drawing.Size(87, 35)
        Me.CheckBox_Archiwalne.TabIndex = 129
        Me.CheckBox_Archiwalne.Text = "Pokaż archiwalne"
        Me.CheckBox_Archiwalne.UseVisualStyleBackColor = False
        '
        'Button_Filtruj
        '
        Me.Button_Filtruj.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Filtruj.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Filtruj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Filtruj.Enabled = False
        Me.Button_Filtruj.Image = My.Resources.Resources.FILTRUJ
        Me.Button_Filtruj.Location = New System.Drawing.Point(601, 353)
        Me.Button_Filtruj.Name = "Button_Filtruj"
        Me.Button_Filtruj.Size = New System.Drawing.Size(91, 43)
        Me.Button_Filtruj.TabIndex = 128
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
        Me.Button_FiltrujKsuj.Location = New System.Drawing.Point(698, 353)
        Me.Button_FiltrujKsuj.Name = "Button_FiltrujKsuj"
        Me.Button_FiltrujKsuj.Size = New System.Drawing.Size(91, 43)
        Me.Button_FiltrujKsuj.TabIndex = 127
        Me.Button_FiltrujKsuj.Text = "Ksuj filtr"
        Me.Button_FiltrujKsuj.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_FiltrujKsuj.UseVisualStyleBackColor = True
        '
        'TextBox_Filtruj
        '
        Me.TextBox_Filtruj.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_Filtruj.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBox_Filtruj.Location = New System.Drawing.Point(15, 357)
        Me.TextBox_Filtruj.Name = "TextBox_Filtruj"
        Me.TextBox_Filtruj.Size = New System.Drawing.Size(580, 29)
        Me.TextBox_Filtruj.TabIndex = 126
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Form_Kopiuj
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button_Zamknij
        Me.ClientSize = New System.Drawing.Size(801, 485)
        Me.Controls.Add(Me.CheckBox_Archiwalne)
        Me.Controls.Add(Me.Button_Filtruj)
        Me.Controls.Add(Me.Button_FiltrujKsuj)
        Me.Controls.Add(Me.TextBox_Filtruj)
        Me.Controls.Add(Me.Label_Co_kopiowac)
        Me.Controls.Add(Me.Button_Kopiuj)
        Me.Controls.Add(Me.DGV_Lista_INW)
        Me.Controls.Add(Me.Button_Zamknij)
        Me.Controls.Add(Me.Label4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Kopiuj"
        Me.Text = "Kopiowanie danych"
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Button_Zamknij, 0)
        Me.Controls.SetChildIndex(Me.DGV_Lista_INW, 0)
        Me.Controls.SetChildIndex(Me.Button_Kopiuj, 0)
        Me.Controls.SetChildIndex(Me.Label_Co_kopiowac, 0)
        Me.Controls.SetChildIndex(Me.TextBox_Filtruj, 0)
        Me.Controls.SetChildIndex(Me.Button_FiltrujKsuj, 0)
        Me.Controls.SetChildIndex(Me.Button_Filtruj, 0)
        Me.Controls.SetChildIndex(Me.CheckBox_Archiwalne, 0)
        CType(Me.DGV_Lista_INW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button_Zamknij As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents DGV_Lista_INW As System.Windows.Forms.DataGridView
    Friend WithEvents DGV_Lista_INW_Archiwalny As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DGV_Lista_INW_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Lista_INW_Kod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Lista_INW_Firma As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Lista_INW_Adres As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Lista_INW_Data As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Lista_INW_Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_Lista_INW_DataZamkniecia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button_Kopiuj As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label_Co_kopiowac As System.Windows.Forms.Label
    Friend WithEvents CheckBox_Archiwalne As System.Windows.Forms.CheckBox
    Friend WithEvents Button_Filtruj As System.Windows.Forms.Button
    Friend WithEvents Button_FiltrujKsuj As System.Windows.Forms.Button
    Friend WithEvents TextBox_Filtruj As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
