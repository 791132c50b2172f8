<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RechRemp
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BoutonChercher = New System.Windows.Forms.Button()
        Me.LabelRech = New System.Windows.Forms.Label()
        Me.TextRech = New System.Windows.Forms.TextBox()
        Me.LabelRemp = New System.Windows.Forms.Label()
        Me.TextRemp = New System.Windows.Forms.TextBox()
        Me.BoutonRemplacer = New System.Windows.Forms.Button()
        Me.OptionRespCasse = New System.Windows.Forms.CheckBox()
        Me.CadreParcourir = New System.Windows.Forms.GroupBox()
        Me.OptionLieu = New System.Windows.Forms.CheckBox()
        Me.OptionVeuvage = New System.Windows.Forms.CheckBox()
        Me.OptionNotes = New System.Windows.Forms.CheckBox()
        Me.OptionProf = New System.Windows.Forms.CheckBox()
        Me.OptionAge = New System.Windows.Forms.CheckBox()
        Me.OptionPrenom = New System.Windows.Forms.CheckBox()
        Me.OptionNom = New System.Windows.Forms.CheckBox()
        Me.OptionCorrespTout = New System.Windows.Forms.RadioButton()
        Me.OptionCorrespTexte = New System.Windows.Forms.RadioButton()
        Me.LabelNb = New System.Windows.Forms.Label()
        Me.OptionCorrespPhon = New System.Windows.Forms.CheckBox()
        Me.CadreParcourir.SuspendLayout()
        Me.SuspendLayout()
        '
        'BoutonChercher
        '
        Me.BoutonChercher.Location = New System.Drawing.Point(394, 13)
        Me.BoutonChercher.Margin = New System.Windows.Forms.Padding(4)
        Me.BoutonChercher.Name = "BoutonChercher"
        Me.BoutonChercher.Size = New System.Drawing.Size(120, 31)
        Me.BoutonChercher.TabIndex = 9
        Me.BoutonChercher.Text = "Chercher tout"
        Me.BoutonChercher.UseVisualStyleBackColor = True
        '
        'LabelRech
        '
        Me.LabelRech.AutoSize = True
        Me.LabelRech.Location = New System.Drawing.Point(9, 20)
        Me.LabelRech.Name = "LabelRech"
        Me.LabelRech.Size = New System.Drawing.Size(77, 16)
        Me.LabelRech.TabIndex = 0
        Me.LabelRech.Text = "Rechercher"
        '
        'TextRech
        '
        Me.TextRech.Location = New System.Drawing.Point(116, 17)
        Me.TextRech.Name = "TextRech"
        Me.TextRech.Size = New System.Drawing.Size(150, 22)
        Me.TextRech.TabIndex = 1
        '
        'LabelRemp
        '
        Me.LabelRemp.AutoSize = True
        Me.LabelRemp.Location = New System.Drawing.Point(9, 59)
        Me.LabelRemp.Name = "LabelRemp"
        Me.LabelRemp.Size = New System.Drawing.Size(97, 16)
        Me.LabelRemp.TabIndex = 2
        Me.LabelRemp.Text = "Remplacer par"
        '
        'TextRemp
        '
        Me.TextRemp.Location = New System.Drawing.Point(116, 56)
        Me.TextRemp.Name = "TextRemp"
        Me.TextRemp.Size = New System.Drawing.Size(150, 22)
        Me.TextRemp.TabIndex = 3
        '
        'BoutonRemplacer
        '
        Me.BoutonRemplacer.Location = New System.Drawing.Point(394, 52)
        Me.BoutonRemplacer.Margin = New System.Windows.Forms.Padding(4)
        Me.BoutonRemplacer.Name = "BoutonRemplacer"
        Me.BoutonRemplacer.Size = New System.Drawing.Size(120, 31)
        Me.BoutonRemplacer.TabIndex = 10
        Me.BoutonRemplacer.Text = "Remplacer tout"
        Me.BoutonRemplacer.UseVisualStyleBackColor = True
        '
        'OptionRespCasse
        '
        Me.OptionRespCasse.AutoSize = True
        Me.OptionRespCasse.Checked = True
        Me.OptionRespCasse.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OptionRespCasse.Location = New System.Drawing.Point(36, 111)
        Me.OptionRespCasse.Name = "OptionRespCasse"
        Me.OptionRespCasse.Size = New System.Drawing.Size(143, 20)
        Me.OptionRespCasse.TabIndex = 5
        Me.OptionRespCasse.Text = "Respecter la casse"
        Me.OptionRespCasse.UseVisualStyleBackColor = True
        '
        'CadreParcourir
        '
        Me.CadreParcourir.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CadreParcourir.Controls.Add(Me.OptionLieu)
        Me.CadreParcourir.Controls.Add(Me.OptionVeuvage)
        Me.CadreParcourir.Controls.Add(Me.OptionNotes)
        Me.CadreParcourir.Controls.Add(Me.OptionProf)
        Me.CadreParcourir.Controls.Add(Me.OptionAge)
        Me.CadreParcourir.Controls.Add(Me.OptionPrenom)
        Me.CadreParcourir.Controls.Add(Me.OptionNom)
        Me.CadreParcourir.Location = New System.Drawing.Point(272, 12)
        Me.CadreParcourir.Name = "CadreParcourir"
        Me.CadreParcourir.Size = New System.Drawing.Size(115, 203)
        Me.CadreParcourir.TabIndex = 8
        Me.CadreParcourir.TabStop = False
        Me.CadreParcourir.Text = "Parcourir"
        '
        'OptionLieu
        '
        Me.OptionLieu.AutoSize = True
        Me.OptionLieu.Checked = True
        Me.OptionLieu.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OptionLieu.Location = New System.Drawing.Point(6, 151)
        Me.OptionLieu.Name = "OptionLieu"
        Me.OptionLieu.Size = New System.Drawing.Size(106, 20)
        Me.OptionLieu.TabIndex = 5
        Me.OptionLieu.Text = "Lieu d'origine"
        Me.OptionLieu.UseVisualStyleBackColor = True
        '
        'OptionVeuvage
        '
        Me.OptionVeuvage.AutoSize = True
        Me.OptionVeuvage.Location = New System.Drawing.Point(6, 177)
        Me.OptionVeuvage.Name = "OptionVeuvage"
        Me.OptionVeuvage.Size = New System.Drawing.Size(81, 20)
        Me.OptionVeuvage.TabIndex = 6
        Me.OptionVeuvage.Text = "Veuvage"
        Me.OptionVeuvage.UseVisualStyleBackColor = True
        Me.OptionVeuvage.Visible = False
        '
        'OptionNotes
        '
        Me.OptionNotes.AutoSize = True
        Me.OptionNotes.Checked = True
        Me.OptionNotes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OptionNotes.Location = New System.Drawing.Point(6, 125)
        Me.OptionNotes.Name = "OptionNotes"
        Me.OptionNotes.Size = New System.Drawing.Size(62, 20)
        Me.OptionNotes.TabIndex = 4
        Me.OptionNotes.Text = "Notes"
        Me.OptionNotes.UseVisualStyleBackColor = True
        '
        'OptionProf
        '
        Me.OptionProf.AutoSize = True
        Me.OptionProf.Checked = True
        Me.OptionProf.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OptionProf.Location = New System.Drawing.Point(6, 99)
        Me.OptionProf.Name = "OptionProf"
        Me.OptionProf.Size = New System.Drawing.Size(90, 20)
        Me.OptionProf.TabIndex = 3
        Me.OptionProf.Text = "Profession"
        Me.OptionProf.UseVisualStyleBackColor = True
        '
        'OptionAge
        '
        Me.OptionAge.AutoSize = True
        Me.OptionAge.Location = New System.Drawing.Point(6, 73)
        Me.OptionAge.Name = "OptionAge"
        Me.OptionAge.Size = New System.Drawing.Size(51, 20)
        Me.OptionAge.TabIndex = 2
        Me.OptionAge.Text = "Âge"
        Me.OptionAge.UseVisualStyleBackColor = True
        '
        'OptionPrenom
        '
        Me.OptionPrenom.AutoSize = True
        Me.OptionPrenom.Checked = True
        Me.OptionPrenom.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OptionPrenom.Location = New System.Drawing.Point(6, 47)
        Me.OptionPrenom.Name = "OptionPrenom"
        Me.OptionPrenom.Size = New System.Drawing.Size(80, 20)
        Me.OptionPrenom.TabIndex = 1
        Me.OptionPrenom.Text = "Prénoms"
        Me.OptionPrenom.UseVisualStyleBackColor = True
        '
        'OptionNom
        '
        Me.OptionNom.AutoSize = True
        Me.OptionNom.Checked = True
        Me.OptionNom.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OptionNom.Location = New System.Drawing.Point(6, 21)
        Me.OptionNom.Name = "OptionNom"
        Me.OptionNom.Size = New System.Drawing.Size(55, 20)
        Me.OptionNom.TabIndex = 0
        Me.OptionNom.Text = "Nom"
        Me.OptionNom.UseVisualStyleBackColor = True
        '
        'OptionCorrespTout
        '
        Me.OptionCorrespTout.AutoSize = True
        Me.OptionCorrespTout.Location = New System.Drawing.Point(12, 137)
        Me.OptionCorrespTout.Name = "OptionCorrespTout"
        Me.OptionCorrespTout.Size = New System.Drawing.Size(185, 20)
        Me.OptionCorrespTout.TabIndex = 6
        Me.OptionCorrespTout.Text = "Correspondance complète"
        Me.OptionCorrespTout.UseVisualStyleBackColor = True
        '
        'OptionCorrespTexte
        '
        Me.OptionCorrespTexte.AutoSize = True
        Me.OptionCorrespTexte.Checked = True
        Me.OptionCorrespTexte.Location = New System.Drawing.Point(12, 85)
        Me.OptionCorrespTexte.Name = "OptionCorrespTexte"
        Me.OptionCorrespTexte.Size = New System.Drawing.Size(256, 20)
        Me.OptionCorrespTexte.TabIndex = 4
        Me.OptionCorrespTexte.TabStop = True
        Me.OptionCorrespTexte.Text = "Correspondance selon texte recherché"
        Me.OptionCorrespTexte.UseVisualStyleBackColor = True
        '
        'LabelNb
        '
        Me.LabelNb.AutoSize = True
        Me.LabelNb.Location = New System.Drawing.Point(394, 111)
        Me.LabelNb.Name = "LabelNb"
        Me.LabelNb.Size = New System.Drawing.Size(0, 16)
        Me.LabelNb.TabIndex = 11
        '
        'OptionCorrespPhon
        '
        Me.OptionCorrespPhon.Enabled = False
        Me.OptionCorrespPhon.Location = New System.Drawing.Point(12, 165)
        Me.OptionCorrespPhon.Name = "OptionCorrespPhon"
        Me.OptionCorrespPhon.Size = New System.Drawing.Size(260, 40)
        Me.OptionCorrespPhon.TabIndex = 7
        Me.OptionCorrespPhon.Text = "Correspondance phonétique des noms" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(2 personnes principales)"
        Me.OptionCorrespPhon.UseVisualStyleBackColor = True
        '
        'RechRemp
        '
        Me.AcceptButton = Me.BoutonChercher
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(519, 224)
        Me.Controls.Add(Me.OptionCorrespPhon)
        Me.Controls.Add(Me.LabelNb)
        Me.Controls.Add(Me.OptionCorrespTexte)
        Me.Controls.Add(Me.OptionCorrespTout)
        Me.Controls.Add(Me.CadreParcourir)
        Me.Controls.Add(Me.OptionRespCasse)
        Me.Controls.Add(Me.BoutonRemplacer)
        Me.Controls.Add(Me.TextRemp)
        Me.Controls.Add(Me.LabelRemp)
        Me.Controls.Add(Me.TextRech)
        Me.Controls.Add(Me.LabelRech)
        Me.Controls.Add(Me.BoutonChercher)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RechRemp"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Chercher-Remplacer"
        Me.CadreParcourir.ResumeLayout(False)
        Me.CadreParcourir.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout

End Sub

    Friend WithEvents BoutonChercher As Button
    Friend WithEvents LabelRech As Label
    Friend WithEvents TextRech As TextBox
    Friend WithEvents LabelRemp As Label
    Friend WithEvents TextRemp As TextBox
    Friend WithEvents BoutonRemplacer As Button
    Friend WithEvents OptionRespCasse As CheckBox
    Friend WithEvents CadreParcourir As GroupBox
    Friend WithEvents OptionNom As CheckBox
    Friend WithEvents OptionNotes As CheckBox
    Friend WithEvents OptionProf As CheckBox
    Friend WithEvents OptionAge As CheckBox
    Friend WithEvents OptionPrenom As CheckBox
    Friend WithEvents OptionVeuvage As CheckBox
    Friend WithEvents OptionLieu As CheckBox
    Friend WithEvents OptionCorrespTout As RadioButton
    Friend WithEvents OptionCorrespTexte As RadioButton
    Friend WithEvents LabelNb As Label
    Friend WithEvents OptionCorrespPhon As CheckBox
End Class
