Partial Class Ecran
    Inherits System.Windows.Forms.Form


    Friend WithEvents LabelPrenParents1 As Label
    Friend WithEvents PrenMere1 As ComboBox
    Friend WithEvents CadrePers2 As GroupBox
    Friend WithEvents LabelPers2Nom As Label
    Friend WithEvents Nom2 As ComboBox
    Friend WithEvents LabelPers2Prenoms As Label
    Friend WithEvents Prenoms2 As ComboBox
    Friend WithEvents LabelPers2Age As Label
    Friend WithEvents Age2 As TextBox
    Friend WithEvents LabelAgeCalc2 As Label
    Friend WithEvents LabelPers2Prof As Label
    Friend WithEvents Prof2 As ComboBox
    Friend WithEvents LabelPers2Note As Label
    Friend WithEvents Note2 As TextBox
    Friend WithEvents LabelPers2DatNai As Label
    Friend WithEvents DateNais2 As TextBox
    Friend WithEvents LabelPers2LieuOri As Label
    Friend WithEvents LieuOri2 As ComboBox
    Friend WithEvents LabelVeuv2 As Label
    Friend WithEvents NoteVeuv2 As TextBox
    Friend WithEvents LabelPere2 As Label
    Friend WithEvents PrenPere2 As ComboBox
    Friend WithEvents LabelNomParents2 As Label
    Friend WithEvents NomMere2 As ComboBox
    Friend WithEvents LabelPrenParents2 As Label
    Friend WithEvents PrenMere2 As ComboBox
    Friend WithEvents CadreTem As GroupBox
    Friend WithEvents LabelTemNom As Label
    Friend WithEvents LabelTemPren As Label
    Friend WithEvents LabelTemAge As Label
    Friend WithEvents LabelTemProf As Label
    Friend WithEvents LabelTemNote As Label
    Friend WithEvents TemNom1 As ComboBox
    Friend WithEvents TemPren1 As ComboBox
    Friend WithEvents TemAge1 As TextBox
    Friend WithEvents TemProf1 As ComboBox
    Friend WithEvents LienTem1 As ComboBox
    Friend WithEvents TemNom2 As ComboBox
    Friend WithEvents TemPren2 As ComboBox
    Friend WithEvents TemAge2 As TextBox
End Class
