<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Lista_INW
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Lista_INW))
        Me.ComboBox_Firma = New System.Windows.Forms.ComboBox()
        Me.TextBox_Adres = New System.Windows.Forms.TextBox()
        Me.DateTimePicker_Rozpoczecia = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker_Zakonczenie = New System.Windows.Forms.DateTimePicker()
        Me.ComboBox_Status = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button_Zapisz = New System.Windows.Forms.Button()
        Me.Button_Zamknij = New System.Windows.Forms.Button()
        Me.TextBox_Adres1 = New System.Windows.Forms.TextBox()
        Me.TextBox_Adres2 = New System.Windows.Forms.TextBox()
        Me.TextBox_Adres3 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ComboBox_Firma
        '
        Me._Form_Opcje.Location = New System.Drawing.Point(132, 132)
        Me.ComboBox_Firma.FormattingEnabled = True
        Me.ComboBox_Firma.Location = New System.Drawing.Point(188, 23)
        Me.ComboBox_Firma.Name = "ComboBox_Firma"
        Me.ComboBox_Firma.Size = New System.Drawing.Size(350, 21)
        Me.ComboBox_Firma.TabIndex = 104
        '
        'TextBox_Adres
        '
        Me.TextBox_Adres.Location = New System.Drawing.Point(263, 50)
        Me.TextBox_Adres.Name = "TextBox_Adres"
        Me.TextBox_Adres.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_Adres.Size = New System.Drawing.Size(275, 20)
        Me.TextBox_Adres.TabIndex = 105
        '
        'DateTimePicker_Rozpoczecia
        '
        Me.DateTimePicker_Rozpoczecia.Location = New System.Drawing.Point(188, 137)
        Me.DateTimePicker_Rozpoczecia.Name = "DateTimePicker_Rozpoczecia"
        Me.DateTimePicker_Rozpoczecia.Size = New System.Drawing.Size(143, 20)
        Me.DateTimePicker_Rozpoczecia.TabIndex = 106
        '
        'DateTimePicker_Zakonczenie
        '
        Me.DateTimePicker_Zakonczenie.Location = New System.Drawing.Point(188, 190)
        Me.DateTimePicker_Zakonczenie.Name = "DateTimePicker_Zakonczenie"
        Me.DateTimePicker_Zakonczenie.Size = New System.Drawing.Size(143, 20)
        Me.DateTimePicker_Zakonczenie.TabIndex = 107
        '
        'ComboBox_Status
        '
        Me.ComboBox_Status.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Status.FormattingEnabled = True
        Me.ComboBox_Status.Location = New System.Drawing.Point(188, 163)
        Me.ComboBox_Status.Name = "ComboBox_Status"
        Me.ComboBox_Status.Size = New System.Drawing.Size(143, 21)
        Me.ComboBox_Status.TabIndex = 108
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(24, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 109
        Me.Label3.Text = "Nazwa firmy:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(24, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 13)
        Me.Label4.TabIndex = 110
        Me.Label4.Text = "Adres firmy (inwentaryzacji):"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(24, 143)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 13)
        Me.Label5.TabIndex = 111
        Me.Label5.Text = "Data rozpoczęcia:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(24, 166)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(109, 13)
        Me.Label6.TabIndex = 112
        Me.Label6.Text = "Status inwentaryzacji:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(24, 196)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(158, 13)
        Me.Label7.TabIndex = 113
        Me.Label7.Text = "Data zakończenia (zamknięcia):"
        '
        'Button_Zapisz
        '
        Me.Button_Zapisz.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Zapisz.BackgroundImage = Global.BelroVio.My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Zapisz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Zapisz.Image = Global.BelroVio.My.Resources.Resources.ZAPISZ_OK
        Me.Button_Zapisz.Location = New System.Drawing.Point(357, 181)
        Me.Button_Zapisz.Name = "Button_Zapisz"
        Me.Button_Zapisz.Size = New System.Drawing.Size(91, 43)
        Me.Button_Zapisz.TabIndex = 114
        Me.Button_Zapisz.Text = "Zapisz"
        Me.Button_Zapisz.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Zapisz.UseVisualStyleBackColor = True
        '
        'Button_Zamknij
        '
        Me.Button_Zamknij.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Zamknij.BackgroundImage = Global.BelroVio.My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Zamknij.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Zamknij.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_Zamknij.Image = Global.BelroVio.My.Resources.Resources.ZAMKNIJ
        Me.Button_Zamknij.Location = New System.Drawing.Point(454, 181)
        Me.Button_Zamknij.Name = "Button_Zamknij"
        Me.Button_Zamknij.Size = New System.Drawing.Size(91, 43)
        Me.Button_Zamknij.TabIndex = 115
        Me.Button_Zamknij.Text = "Zamknij"
        Me.Button_Zamknij.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Zamknij.UseVisualStyleBackColor = True
        '
        'TextBox_Adres1
        '
        Me.TextBox_Adres1.Location = New System.Drawing.Point(263, 76)
        Me.TextBox_Adres1.Name = "TextBox_Adres1"
        Me.TextBox_Adres1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_Adres1.Size = New System.Drawing.Size(58, 20)
        Me.TextBox_Adres1.TabIndex = 116
        '
        'TextBox_Adres2
        '
        Me.TextBox_Adres2.Location = New System.Drawing.Point(327, 76)
        Me.TextBox_Adres2.Name = "TextBox_Adres2"
        Me.TextBox_Adres2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_Adres2.Size = New System.Drawing.Size(211, 20)
        Me.TextBox_Adres2.TabIndex = 117
        '
        'TextBox_Adres3
        '
        Me.TextBox_Adres3.Location = New System.Drawing.Point(188, 102)
        Me.TextBox_Adres3.Name = "TextBox_Adres3"
        Me.TextBox_Adres3.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_Adres3.Size = New System.Drawing.Size(350, 20)
        Me.TextBox_Adres3.TabIndex = 118
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(190, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 119
        Me.Label1.Text = "ulica"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(190, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 120
        Me.Label2.Text = "kod, miasto"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(24, 105)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 13)
        Me.Label8.TabIndex = 121
        Me.Label8.Text = "opis dodatkowy"
        '
        'Form_Lista_INW
        '
        Me.AcceptButton = Me.Button_Zapisz
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button_Zamknij
        Me.ClientSize = New System.Drawing.Size(557, 264)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox_Adres3)
        Me.Controls.Add(Me.TextBox_Adres2)
        Me.Controls.Add(Me.TextBox_Adres1)
        Me.Controls.Add(Me.Button_Zamknij)
        Me.Controls.Add(Me.Button_Zapisz)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBox_Status)
        Me.Controls.Add(Me.DateTimePicker_Zakonczenie)
        Me.Controls.Add(Me.DateTimePicker_Rozpoczecia)
        Me.Controls.Add(Me.TextBox_Adres)
        Me.Controls.Add(Me.ComboBox_Firma)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Lista_INW"
        Me.Text = "Nowa inwentaryzacja"
        Me.Controls.SetChildIndex(Me.ComboBox_Firma, 0)
        Me.Controls.SetChildIndex(Me.TextBox_Adres, 0)
        Me.Controls.SetChildIndex(Me.DateTimePicker_Rozpoczecia, 0)
        Me.Controls.SetChildIndex(Me.DateTimePicker_Zakonczenie, 0)
        Me.Controls.SetChildIndex(Me.ComboBox_Status, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.Label7, 0)
        Me.Controls.SetChildIndex(Me.Button_Zapisz, 0)
        Me.Controls.SetChildIndex(Me.Button_Zamknij, 0)
        Me.Controls.SetChildIndex(Me.TextBox_Adres1, 0)
        Me.Controls.SetChildIndex(Me.TextBox_Adres2, 0)
        Me.Controls.SetChildIndex(Me.TextBox_Adres3, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label8, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboBox_Firma As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_Adres As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker_Rozpoczecia As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker_Zakonczenie As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboBox_Status As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button_Zapisz As System.Windows.Forms.Button
    Friend WithEvents Button_Zamknij As System.Windows.Forms.Button
    Friend WithEvents TextBox_Adres1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Adres2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Adres3 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
