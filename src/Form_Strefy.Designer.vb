<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Strefy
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Strefy))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button_Zapisz = New System.Windows.Forms.Button()
        Me.Button_Zamknij = New System.Windows.Forms.Button()
        Me.TextBox_Kod = New System.Windows.Forms.TextBox()
        Me.TextBox_Opis = New System.Windows.Forms.TextBox()
        Me.TextBox_od = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox_do = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Form_Opcje
        '
        _Form_Opcje.Location = New System.Drawing.Point(66, 66)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(24, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 109
        Me.Label3.Text = "Kod strefy:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(24, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 110
        Me.Label4.Text = "Opis strefy:"
        '
        'Button_Zapisz
        '
        Me.Button_Zapisz.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Zapisz.BackgroundImage = My.Resources.Resources.Grad_niebieski_Jasny2
        Me.Button_Zapisz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Zapisz.Image = My.Resources.Resources.ZAPISZ_OK
        Me.Button_Zapisz.Location = New System.Drawing.Point(284, 228)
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
        Me.Button_Zamknij.Location = New System.Drawing.Point(381, 228)
        Me.Button_Zamknij.Name = "Button_Zamknij"
        Me.Button_Zamknij.Size = New System.Drawing.Size(91, 43)
        Me.Button_Zamknij.TabIndex = 115
        Me.Button_Zamknij.Text = "Zamknij"
        Me.Button_Zamknij.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Zamknij.UseVisualStyleBackColor = True
        '
        'TextBox_Kod
        '
        Me.TextBox_Kod.Enabled = False
        Me.TextBox_Kod.Location = New System.Drawing.Point(127, 23)
        Me.TextBox_Kod.Name = "TextBox_Kod"
        Me.TextBox_Kod.Size = New System.Drawing.Size(331, 20)
        Me.TextBox_Kod.TabIndex = 119
        '
        'TextBox_Opis
        '
        Me.TextBox_Opis.Location = New System.Drawing.Point(127, 53)
        Me.TextBox_Opis.Multiline = True
        Me.TextBox_Opis.Name = "TextBox_Opis"
        Me.TextBox_Opis.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_Opis.Size = New System.Drawing.Size(331, 111)
        Me.TextBox_Opis.TabIndex = 120
        '
        'TextBox_od
        '
        Me.TextBox_od.Location = New System.Drawing.Point(127, 181)
        Me.TextBox_od.Name = "TextBox_od"
        Me.TextBox_od.Size = New System.Drawing.Size(152, 20)
        Me.TextBox_od.TabIndex = 122
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(24, 184)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 121
        Me.Label1.Text = "Numery stref:"
        '
        'TextBox_do
        '
        Me.TextBox_do.Location = New System.Drawing.Point(299, 181)
        Me.TextBox_do.Name = "TextBox_do"
        Me.TextBox_do.Size = New System.Drawing.Size(159, 20)
        Me.TextBox_do.TabIndex = 123
        '
        'Form_Strefy
        '
        Me.AcceptButton = Me.Button_Zapisz
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button_Zamknij
        Me.ClientSize = New System.Drawing.Size(484, 311)
        Me.Controls.Add(Me.TextBox_do)
        Me.Controls.Add(Me.TextBox_od)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox_Opis)
        Me.Controls.Add(Me.TextBox_Kod)
        Me.Controls.Add(Me.Button_Zamknij)
        Me.Controls.Add(Me.Button_Zapisz)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Strefy"
        Me.Text = "Nowa strefa"
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Button_Zapisz, 0)
        Me.Controls.SetChildIndex(Me.Button_Zamknij, 0)
        Me.Controls.SetChildIndex(Me.TextBox_Kod, 0)
        Me.Controls.SetChildIndex(Me.TextBox_Opis, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.TextBox_od, 0)
        Me.Controls.SetChildIndex(Me.TextBox_do, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button_Zapisz As System.Windows.Forms.Button
    Friend WithEvents Button_Zamknij As System.Windows.Forms.Button
    Friend WithEvents TextBox_Kod As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Opis As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_od As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_do As System.Windows.Forms.TextBox
End Class
