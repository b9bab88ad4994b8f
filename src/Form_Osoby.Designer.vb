<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Osoby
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Osoby))
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button_Zapisz = New System.Windows.Forms.Button
        Me.Button_Zamknij = New System.Windows.Forms.Button
        Me.TextBox_Nazwisko = New System.Windows.Forms.TextBox
        Me.TextBox_Dokument = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.ComboBox_Kolektor = New System.Windows.Forms.ComboBox
        Me.ComboBox_Strefa = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        '_Form_Opcje
        '
        Me._Form_Opcje.Location = New System.Drawing.Point(154, 154)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(24, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 109
        Me.Label3.Text = "Nazwisko i imię:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(24, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 13)
        Me.Label4.TabIndex = 110
        Me.Label4.Text = "Numer dokumentu:"
        '
        'Button_Zapisz
        '
        Me.Button_Zapisz.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Zapisz.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Zapisz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Zapisz.Image = My.Resources.Resources.ZAPISZ_OK
        Me.Button_Zapisz.Location = New System.Drawing.Point(282, 131)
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
        Me.Button_Zamknij.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Zamknij.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Zamknij.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_Zamknij.Image = My.Resources.Resources.ZAMKNIJ
        Me.Button_Zamknij.Location = New System.Drawing.Point(379, 131)
        Me.Button_Zamknij.Name = "Button_Zamknij"
        Me.Button_Zamknij.Size = New System.Drawing.Size(91, 43)
        Me.Button_Zamknij.TabIndex = 115
        Me.Button_Zamknij.Text = "Zamknij"
        Me.Button_Zamknij.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Zamknij.UseVisualStyleBackColor = True
        '
        'TextBox_Nazwisko
        '
        Me.TextBox_Nazwisko.Location = New System.Drawing.Point(141, 26)
        Me.TextBox_Nazwisko.Name = "TextBox_Nazwisko"
        Me.TextBox_Nazwisko.Size = New System.Drawing.Size(331, 20)
        Me.TextBox_Nazwisko.TabIndex = 117
        '
        'TextBox_Dokument
        '
        Me.TextBox_Dokument.Location = New System.Drawing.Point(141, 52)
        Me.TextBox_Dokument.Name = "TextBox_Dokument"
        Me.TextBox_Dokument.Size = New System.Drawing.Size(331, 20)
        Me.TextBox_Dokument.TabIndex = 118
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(24, 99)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 13)
        Me.Label5.TabIndex = 111
        Me.Label5.Text = "Kolektor:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(24, 127)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 112
        Me.Label6.Text = "Strefa:"
        Me.Label6.Visible = False
        '
        'ComboBox_Kolektor
        '
        Me.ComboBox_Kolektor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Kolektor.FormattingEnabled = True
        Me.ComboBox_Kolektor.Location = New System.Drawing.Point(141, 96)
        Me.ComboBox_Kolektor.Name = "ComboBox_Kolektor"
        Me.ComboBox_Kolektor.Size = New System.Drawing.Size(234, 21)
        Me.ComboBox_Kolektor.TabIndex = 116
        '
        'ComboBox_Strefa
        '
        Me.ComboBox_Strefa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Strefa.FormattingEnabled = True
        Me.ComboBox_Strefa.Location = New System.Drawing.Point(141, 124)
        Me.ComboBox_Strefa.Name = "ComboBox_Strefa"
        Me.ComboBox_Strefa.Size = New System.Drawing.Size(234, 21)
        Me.ComboBox_Strefa.TabIndex = 119
        Me.ComboBox_Strefa.Visible = False
        '
        'Form_Osoby
        '
        Me.AcceptButton = Me.Button_Zapisz
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button_Zamknij
        Me.ClientSize = New System.Drawing.Size(482, 214)
        Me.Controls.Add(Me.ComboBox_Strefa)
        Me.Controls.Add(Me.TextBox_Dokument)
        Me.Controls.Add(Me.TextBox_Nazwisko)
        Me.Controls.Add(Me.ComboBox_Kolektor)
        Me.Controls.Add(Me.Button_Zamknij)
        Me.Controls.Add(Me.Button_Zapisz)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Osoby"
        Me.Text = "Nowa osoba"
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.Button_Zapisz, 0)
        Me.Controls.SetChildIndex(Me.Button_Zamknij, 0)
        Me.Controls.SetChildIndex(Me.ComboBox_Kolektor, 0)
        Me.Controls.SetChildIndex(Me.TextBox_Nazwisko, 0)
        Me.Controls.SetChildIndex(Me.TextBox_Dokument, 0)
        Me.Controls.SetChildIndex(Me.ComboBox_Strefa, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button_Zapisz As System.Windows.Forms.Button
    Friend WithEvents Button_Zamknij As System.Windows.Forms.Button
    Friend WithEvents TextBox_Nazwisko As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Dokument As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Kolektor As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Strefa As System.Windows.Forms.ComboBox
End Class
