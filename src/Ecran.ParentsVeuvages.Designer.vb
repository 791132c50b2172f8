Partial Class Ecran
    Inherits System.Windows.Forms.Form

    Friend WithEvents LabelProfParents1 As Label
    Friend WithEvents LabelSousLieuActe As Label
    Friend WithEvents LabelLieuActe As Label
    Friend WithEvents LabelSourceActe As Label
    Friend WithEvents ProfVeuv1 As ComboBox
    Friend WithEvents NomVeuv1 As ComboBox
    Friend WithEvents PrenVeuv1 As ComboBox
    Friend WithEvents NoteMere1 As TextBox
    Friend WithEvents NotePere1 As TextBox
    Friend WithEvents LabelNotesParents1 As Label
    Friend WithEvents DateDecesVeuv1 As TextBox
    Friend WithEvents LabelPers1Note As Label
    Friend WithEvents LabelDateDecesParentsVeuv1 As Label
    Friend WithEvents LabelLieuDecesParentsVeuv1 As Label
    Friend WithEvents LieuDecesVeuv1 As ComboBox
    Friend WithEvents LieuDecesMere1 As ComboBox
    Friend WithEvents LieuDecesPere1 As ComboBox
    Friend WithEvents NomPere2 As ComboBox
    Friend WithEvents LabelMere2 As Label
    Friend WithEvents LabelDateDecesParentsVeuv2 As Label
    Friend WithEvents NotePere2 As TextBox
    Friend WithEvents DateDecesVeuv2 As TextBox
    Friend WithEvents ProfVeuv2 As ComboBox
    Friend WithEvents NomVeuv2 As ComboBox
    Friend WithEvents PrenVeuv2 As ComboBox
    Friend WithEvents AgeMere2 As TextBox
    Friend WithEvents ProfMere2 As ComboBox
    Friend WithEvents LabelAgeParents2 As Label
    Friend WithEvents AgePere2 As TextBox
    Friend WithEvents ProfPere2 As ComboBox
    Friend WithEvents LabelProfParents2 As Label
    Friend WithEvents MenuEnregAuto As ToolStripMenuItem
    Friend WithEvents MenuAideF1 As ToolStripMenuItem
    Friend WithEvents MenuDictionnaireDesDonnees As ToolStripMenuItem
    Friend WithEvents LieuActe As ComboBox
End Class
