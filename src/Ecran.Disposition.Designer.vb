Partial Class Ecran
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ecran))
        Me.BarreMenu = New System.Windows.Forms.MenuStrip()
        Me.MenuNouveau = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuOuvrir = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFusion = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEnreg = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEnregAuto = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEnvoi = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuInfos = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuRechRemp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComboTri = New System.Windows.Forms.ToolStripComboBox()
        Me.MenuListe = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStats = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuImprim = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuImprTablEp = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAide = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAideF1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDictionnaireDesDonnees = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAPropos = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuQuitter = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenom = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomA = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomB = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomD = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomE = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomF = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomG = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomH = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomI = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomJ = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomK = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomL = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomM = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCtrlN = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomO = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomP = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomQ = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomR = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomT = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomU = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomW = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomMajA = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomMajB = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomMajD = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomMajE = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomMajF = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomMajG = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomMajH = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomMajI = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomMajJ = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomMajK = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomMajL = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomMajM = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomMajN = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomMajO = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomMajP = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomMajQ = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomMajR = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomMajS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomMajT = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomMajU = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrenomMajW = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tempo = New System.Windows.Forms.Timer(Me.components)
        Me.CadreActe = New System.Windows.Forms.GroupBox()
        Me.BoutonAjout = New System.Windows.Forms.Button()
        Me.BoutonDupliquer = New System.Windows.Forms.Button()
        Me.LabelActeNum = New System.Windows.Forms.Label()
        Me.NumAct = New System.Windows.Forms.TextBox()
        Me.BoutonSuiv = New System.Windows.Forms.Button()
        Me.BoutonPrec = New System.Windows.Forms.Button()
        Me.BoutonVa1 = New System.Windows.Forms.Button()
        Me.BoutonVaDernier = New System.Windows.Forms.Button()
        Me.LabelActeDate = New System.Windows.Forms.Label()
        Me.DateActe = New System.Windows.Forms.TextBox()
        Me.LabelDateRepu = New System.Windows.Forms.Label()
        Me.LabelActeNote = New System.Windows.Forms.Label()
        Me.NotesActe = New System.Windows.Forms.TextBox()
        Me.BoutonSuppr = New System.Windows.Forms.Button()
        Me.LabelCleUnique = New System.Windows.Forms.Label()
        Me.CleUnique = New System.Windows.Forms.TextBox()
        Me.LabelLieuActe = New System.Windows.Forms.Label()
        Me.LieuActe = New System.Windows.Forms.ComboBox()
        Me.LabelSousLieuActe = New System.Windows.Forms.Label()
        Me.SousLieuActe = New System.Windows.Forms.ComboBox()
        Me.LabelSourceActe = New System.Windows.Forms.Label()
        Me.SourceActe = New System.Windows.Forms.ComboBox()
        Me.CadrePers1 = New System.Windows.Forms.GroupBox()
        Me.LabelPers1Nom = New System.Windows.Forms.Label()
        Me.Nom1 = New System.Windows.Forms.ComboBox()
        Me.LabelPers1Prenoms = New System.Windows.Forms.Label()
        Me.Prenoms1 = New System.Windows.Forms.ComboBox()
        Me.LabelPers1Age = New System.Windows.Forms.Label()
        Me.Age1 = New System.Windows.Forms.TextBox()
        Me.LabelAgeCalc1 = New System.Windows.Forms.Label()
        Me.LabelSexe = New System.Windows.Forms.Label()
        Me.Sexe = New System.Windows.Forms.TextBox()
        Me.LabelPers1Prof = New System.Windows.Forms.Label()
        Me.Prof1 = New System.Windows.Forms.ComboBox()
        Me.LabelPers1Note = New System.Windows.Forms.Label()
        Me.Note1 = New System.Windows.Forms.TextBox()
        Me.LabelPers1DatNai = New System.Windows.Forms.Label()
        Me.DateNais1 = New System.Windows.Forms.TextBox()
        Me.LabelDateNaisRepu = New System.Windows.Forms.Label()
        Me.LabelPers1LieuOri = New System.Windows.Forms.Label()
        Me.LieuOri1 = New System.Windows.Forms.ComboBox()
        Me.LabelPere1 = New System.Windows.Forms.Label()
        Me.LabelMere1 = New System.Windows.Forms.Label()
        Me.LabelVeuv1 = New System.Windows.Forms.Label()
        Me.LabelNomParents1 = New System.Windows.Forms.Label()
        Me.LabelPrenParents1 = New System.Windows.Forms.Label()
        Me.LabelAgeParents1 = New System.Windows.Forms.Label()
        Me.LabelProfParents1 = New System.Windows.Forms.Label()
        Me.LabelDateDecesParentsVeuv1 = New System.Windows.Forms.Label()
        Me.LabelLieuDecesParentsVeuv1 = New System.Windows.Forms.Label()
        Me.LabelNotesParents1 = New System.Windows.Forms.Label()
        Me.NomPere1 = New System.Windows.Forms.ComboBox()
        Me.PrenPere1 = New System.Windows.Forms.ComboBox()
        Me.AgePere1 = New System.Windows.Forms.TextBox()
        Me.ProfPere1 = New System.Windows.Forms.ComboBox()
        Me.CheckPereDecede1 = New System.Windows.Forms.CheckBox()
        Me.DateDecesPere1 = New System.Windows.Forms.TextBox()
        Me.LieuDecesPere1 = New System.Windows.Forms.ComboBox()
        Me.NotePere1 = New System.Windows.Forms.TextBox()
        Me.NomMere1 = New System.Windows.Forms.ComboBox()
        Me.PrenMere1 = New System.Windows.Forms.ComboBox()
        Me.AgeMere1 = New System.Windows.Forms.TextBox()
        Me.ProfMere1 = New System.Windows.Forms.ComboBox()
        Me.CheckMereDecede1 = New System.Windows.Forms.CheckBox()
        Me.DateDecesMere1 = New System.Windows.Forms.TextBox()
        Me.LieuDecesMere1 = New System.Windows.Forms.ComboBox()
        Me.NoteMere1 = New System.Windows.Forms.TextBox()
        Me.NomVeuv1 = New System.Windows.Forms.ComboBox()
        Me.PrenVeuv1 = New System.Windows.Forms.ComboBox()
        Me.ProfVeuv1 = New System.Windows.Forms.ComboBox()
        Me.DateDecesVeuv1 = New System.Windows.Forms.TextBox()
        Me.LieuDecesVeuv1 = New System.Windows.Forms.ComboBox()
        Me.NoteVeuv1 = New System.Windows.Forms.TextBox()
        Me.CadrePers2 = New System.Windows.Forms.GroupBox()
        Me.LieuDecesVeuv2 = New System.Windows.Forms.ComboBox()
        Me.LieuDecesMere2 = New System.Windows.Forms.ComboBox()
        Me.LieuDecesPere2 = New System.Windows.Forms.ComboBox()
        Me.LabelLieuDecesParentsVeuv2 = New System.Windows.Forms.Label()
        Me.DateDecesMere2 = New System.Windows.Forms.TextBox()
        Me.DateDecesPere2 = New System.Windows.Forms.TextBox()
        Me.LabelSexe2 = New System.Windows.Forms.Label()
        Me.Sexe2 = New System.Windows.Forms.TextBox()
        Me.LabelDateDecesParentsVeuv2 = New System.Windows.Forms.Label()
        Me.NotePere2 = New System.Windows.Forms.TextBox()
        Me.DateDecesVeuv2 = New System.Windows.Forms.TextBox()
        Me.ProfVeuv2 = New System.Windows.Forms.ComboBox()
        Me.NomVeuv2 = New System.Windows.Forms.ComboBox()
        Me.PrenVeuv2 = New System.Windows.Forms.ComboBox()
        Me.AgeMere2 = New System.Windows.Forms.TextBox()
        Me.ProfMere2 = New System.Windows.Forms.ComboBox()
        Me.LabelAgeParents2 = New System.Windows.Forms.Label()
        Me.AgePere2 = New System.Windows.Forms.TextBox()
        Me.ProfPere2 = New System.Windows.Forms.ComboBox()
        Me.LabelProfParents2 = New System.Windows.Forms.Label()
        Me.NomPere2 = New System.Windows.Forms.ComboBox()
        Me.LabelMere2 = New System.Windows.Forms.Label()
        Me.Age2 = New System.Windows.Forms.TextBox()
        Me.CheckMereDecede2 = New System.Windows.Forms.CheckBox()
        Me.LabelPers2Nom = New System.Windows.Forms.Label()
        Me.CheckPereDecede2 = New System.Windows.Forms.CheckBox()
        Me.CheckDecede2 = New System.Windows.Forms.CheckBox()
        Me.Nom2 = New System.Windows.Forms.ComboBox()
        Me.LabelPers2Prenoms = New System.Windows.Forms.Label()
        Me.Prenoms2 = New System.Windows.Forms.ComboBox()
        Me.LabelPers2Age = New System.Windows.Forms.Label()
        Me.LabelAgeCalc2 = New System.Windows.Forms.Label()
        Me.LabelPers2Prof = New System.Windows.Forms.Label()
        Me.Prof2 = New System.Windows.Forms.ComboBox()
        Me.LabelNotesParents2 = New System.Windows.Forms.Label()
        Me.LabelPers2Note = New System.Windows.Forms.Label()
        Me.NoteMere2 = New System.Windows.Forms.TextBox()
        Me.Note2 = New System.Windows.Forms.TextBox()
        Me.LabelDateNaisRepu2 = New System.Windows.Forms.Label()
        Me.LabelPers2DatNai = New System.Windows.Forms.Label()
        Me.DateNais2 = New System.Windows.Forms.TextBox()
        Me.LabelPers2LieuOri = New System.Windows.Forms.Label()
        Me.LieuOri2 = New System.Windows.Forms.ComboBox()
        Me.LabelVeuv2 = New System.Windows.Forms.Label()
        Me.NoteVeuv2 = New System.Windows.Forms.TextBox()
        Me.LabelPere2 = New System.Windows.Forms.Label()
        Me.PrenPere2 = New System.Windows.Forms.ComboBox()
        Me.LabelNomParents2 = New System.Windows.Forms.Label()
        Me.NomMere2 = New System.Windows.Forms.ComboBox()
        Me.LabelPrenParents2 = New System.Windows.Forms.Label()
        Me.PrenMere2 = New System.Windows.Forms.ComboBox()
        Me.CadreTem = New System.Windows.Forms.GroupBox()
        Me.LabelTemNom = New System.Windows.Forms.Label()
        Me.LabelTemPren = New System.Windows.Forms.Label()
        Me.LabelTemAge = New System.Windows.Forms.Label()
        Me.LabelTemProf = New System.Windows.Forms.Label()
        Me.LabelTemNote = New System.Windows.Forms.Label()
        Me.TemNom1 = New System.Windows.Forms.ComboBox()
        Me.TemPren1 = New System.Windows.Forms.ComboBox()
        Me.TemAge1 = New System.Windows.Forms.TextBox()
        Me.TemProf1 = New System.Windows.Forms.ComboBox()
        Me.LienTem1 = New System.Windows.Forms.ComboBox()
        Me.TemNom2 = New System.Windows.Forms.ComboBox()
        Me.TemPren2 = New System.Windows.Forms.ComboBox()
        Me.TemAge2 = New System.Windows.Forms.TextBox()
        Me.TemProf2 = New System.Windows.Forms.ComboBox()
        Me.LienTem2 = New System.Windows.Forms.ComboBox()
        Me.TemNom3 = New System.Windows.Forms.ComboBox()
        Me.TemPren3 = New System.Windows.Forms.ComboBox()
        Me.TemAge3 = New System.Windows.Forms.TextBox()
        Me.TemProf3 = New System.Windows.Forms.ComboBox()
        Me.LienTem3 = New System.Windows.Forms.ComboBox()
        Me.TemNom4 = New System.Windows.Forms.ComboBox()
        Me.TemPren4 = New System.Windows.Forms.ComboBox()
        Me.TemAge4 = New System.Windows.Forms.TextBox()
        Me.TemProf4 = New System.Windows.Forms.ComboBox()
        Me.LienTem4 = New System.Windows.Forms.ComboBox()
        Me.BarreMenu.SuspendLayout()
        Me.CadreActe.SuspendLayout()
        Me.CadrePers1.SuspendLayout()
        Me.CadrePers2.SuspendLayout()
        Me.CadreTem.SuspendLayout()
        Me.SuspendLayout()
        '
        'BarreMenu
        '
        Me.BarreMenu.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.BarreMenu.GripMargin = New System.Windows.Forms.Padding(2)
        Me.BarreMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.BarreMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuNouveau, Me.MenuOuvrir, Me.MenuFusion, Me.MenuEnreg, Me.MenuEnregAuto, Me.MenuEnvoi, Me.MenuInfos, Me.MenuRechRemp, Me.ComboTri, Me.MenuListe, Me.MenuStats, Me.MenuImprim, Me.MenuImprTablEp, Me.MenuAide, Me.MenuQuitter, Me.MenuPrenom})
        Me.BarreMenu.Location = New System.Drawing.Point(0, 0)
        Me.BarreMenu.Name = "BarreMenu"
        Me.BarreMenu.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.BarreMenu.Size = New System.Drawing.Size(1224, 35)
        Me.BarreMenu.TabIndex = 0
        '
        'MenuNouveau
        '
        Me.MenuNouveau.Image = CType(resources.GetObject("MenuNouveau.Image"), System.Drawing.Image)
        Me.MenuNouveau.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MenuNouveau.ImageTransparentColor = System.Drawing.SystemColors.ButtonFace
        Me.MenuNouveau.Name = "MenuNouveau"
        Me.MenuNouveau.Padding = New System.Windows.Forms.Padding(0)
        Me.MenuNouveau.Size = New System.Drawing.Size(99, 31)
        Me.MenuNouveau.Text = "&Nouveau"
        '
        'MenuOuvrir
        '
        Me.MenuOuvrir.Image = CType(resources.GetObject("MenuOuvrir.Image"), System.Drawing.Image)
        Me.MenuOuvrir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MenuOuvrir.ImageTransparentColor = System.Drawing.SystemColors.ButtonFace
        Me.MenuOuvrir.Name = "MenuOuvrir"
        Me.MenuOuvrir.Padding = New System.Windows.Forms.Padding(0)
        Me.MenuOuvrir.Size = New System.Drawing.Size(77, 31)
        Me.MenuOuvrir.Text = "&Ouvrir"
        '
        'MenuFusion
        '
        Me.MenuFusion.Enabled = False
        Me.MenuFusion.Image = CType(resources.GetObject("MenuFusion.Image"), System.Drawing.Image)
        Me.MenuFusion.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MenuFusion.ImageTransparentColor = System.Drawing.SystemColors.ButtonFace
        Me.MenuFusion.Name = "MenuFusion"
        Me.MenuFusion.Padding = New System.Windows.Forms.Padding(0)
        Me.MenuFusion.Size = New System.Drawing.Size(79, 31)
        Me.MenuFusion.Text = "Fusion"
        '
        'MenuEnreg
        '
        Me.MenuEnreg.Enabled = False
        Me.MenuEnreg.Image = CType(resources.GetObject("MenuEnreg.Image"), System.Drawing.Image)
        Me.MenuEnreg.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MenuEnreg.ImageTransparentColor = System.Drawing.SystemColors.ButtonFace
        Me.MenuEnreg.Name = "MenuEnreg"
        Me.MenuEnreg.Padding = New System.Windows.Forms.Padding(0)
        Me.MenuEnreg.Size = New System.Drawing.Size(112, 31)
        Me.MenuEnreg.Text = "&Enregistrer"
        '
        'MenuEnregAuto
        '
        Me.MenuEnregAuto.Enabled = False
        Me.MenuEnregAuto.Name = "MenuEnregAuto"
        Me.MenuEnregAuto.Size = New System.Drawing.Size(75, 31)
        Me.MenuEnregAuto.Text = "_ auto."
        '
        'MenuEnvoi
        '
        Me.MenuEnvoi.Enabled = False
        Me.MenuEnvoi.Image = CType(resources.GetObject("MenuEnvoi.Image"), System.Drawing.Image)
        Me.MenuEnvoi.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MenuEnvoi.ImageTransparentColor = System.Drawing.SystemColors.ButtonFace
        Me.MenuEnvoi.Name = "MenuEnvoi"
        Me.MenuEnvoi.Padding = New System.Windows.Forms.Padding(0)
        Me.MenuEnvoi.Size = New System.Drawing.Size(71, 31)
        Me.MenuEnvoi.Text = "Envoi"
        '
        'MenuInfos
        '
        Me.MenuInfos.Enabled = False
        Me.MenuInfos.Image = CType(resources.GetObject("MenuInfos.Image"), System.Drawing.Image)
        Me.MenuInfos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MenuInfos.ImageTransparentColor = System.Drawing.SystemColors.ButtonFace
        Me.MenuInfos.Name = "MenuInfos"
        Me.MenuInfos.Padding = New System.Windows.Forms.Padding(0)
        Me.MenuInfos.Size = New System.Drawing.Size(67, 31)
        Me.MenuInfos.Text = "Infos"
        '
        'MenuRechRemp
        '
        Me.MenuRechRemp.Enabled = False
        Me.MenuRechRemp.Image = CType(resources.GetObject("MenuRechRemp.Image"), System.Drawing.Image)
        Me.MenuRechRemp.ImageTransparentColor = System.Drawing.SystemColors.ButtonFace
        Me.MenuRechRemp.Name = "MenuRechRemp"
        Me.MenuRechRemp.Padding = New System.Windows.Forms.Padding(0)
        Me.MenuRechRemp.Size = New System.Drawing.Size(103, 31)
        Me.MenuRechRemp.Text = "Chercher"
        '
        'ComboTri
        '
        Me.ComboTri.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTri.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboTri.Items.AddRange(New Object() {"Nom1-prénom", "Nom1-chrono", "Nom2-prénom", "Nom2-chrono", "Chronologique"})
        Me.ComboTri.Margin = New System.Windows.Forms.Padding(0)
        Me.ComboTri.Name = "ComboTri"
        Me.ComboTri.Size = New System.Drawing.Size(115, 31)
        '
        'MenuListe
        '
        Me.MenuListe.Enabled = False
        Me.MenuListe.Image = CType(resources.GetObject("MenuListe.Image"), System.Drawing.Image)
        Me.MenuListe.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MenuListe.ImageTransparentColor = System.Drawing.SystemColors.ButtonFace
        Me.MenuListe.Name = "MenuListe"
        Me.MenuListe.Padding = New System.Windows.Forms.Padding(0)
        Me.MenuListe.Size = New System.Drawing.Size(64, 31)
        Me.MenuListe.Text = "&Liste"
        '
        'MenuStats
        '
        Me.MenuStats.Enabled = False
        Me.MenuStats.Image = CType(resources.GetObject("MenuStats.Image"), System.Drawing.Image)
        Me.MenuStats.Name = "MenuStats"
        Me.MenuStats.Size = New System.Drawing.Size(80, 31)
        Me.MenuStats.Text = "Stats"
        '
        'MenuImprim
        '
        Me.MenuImprim.Enabled = False
        Me.MenuImprim.Image = CType(resources.GetObject("MenuImprim.Image"), System.Drawing.Image)
        Me.MenuImprim.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MenuImprim.ImageTransparentColor = System.Drawing.SystemColors.ButtonFace
        Me.MenuImprim.Name = "MenuImprim"
        Me.MenuImprim.Padding = New System.Windows.Forms.Padding(0)
        Me.MenuImprim.Size = New System.Drawing.Size(100, 31)
        Me.MenuImprim.Text = "&Imprimer"
        '
        'MenuImprTablEp
        '
        Me.MenuImprTablEp.Enabled = False
        Me.MenuImprTablEp.Name = "MenuImprTablEp"
        Me.MenuImprTablEp.Size = New System.Drawing.Size(180, 31)
        Me.MenuImprTablEp.Text = "_ avec table épouses"
        Me.MenuImprTablEp.Visible = False
        '
        'MenuAide
        '
        Me.MenuAide.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuAideF1, Me.MenuDictionnaireDesDonnees, Me.MenuAPropos})
        Me.MenuAide.Image = CType(resources.GetObject("MenuAide.Image"), System.Drawing.Image)
        Me.MenuAide.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MenuAide.ImageTransparentColor = System.Drawing.SystemColors.ButtonFace
        Me.MenuAide.Name = "MenuAide"
        Me.MenuAide.Padding = New System.Windows.Forms.Padding(0)
        Me.MenuAide.Size = New System.Drawing.Size(69, 31)
        Me.MenuAide.Text = " Aide"
        '
        'MenuAideF1
        '
        Me.MenuAideF1.Name = "MenuAideF1"
        Me.MenuAideF1.Size = New System.Drawing.Size(299, 28)
        Me.MenuAideF1.Text = "Aide (F1)"
        '
        'MenuDictionnaireDesDonnees
        '
        Me.MenuDictionnaireDesDonnees.Name = "MenuDictionnaireDesDonnees"
        Me.MenuDictionnaireDesDonnees.Size = New System.Drawing.Size(299, 28)
        Me.MenuDictionnaireDesDonnees.Text = "Dictionnaire des données..."
        '
        'MenuAPropos
        '
        Me.MenuAPropos.Name = "MenuAPropos"
        Me.MenuAPropos.Size = New System.Drawing.Size(299, 28)
        Me.MenuAPropos.Text = "A propos..."
        '
        'MenuQuitter
        '
        Me.MenuQuitter.Image = CType(resources.GetObject("MenuQuitter.Image"), System.Drawing.Image)
        Me.MenuQuitter.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MenuQuitter.ImageTransparentColor = System.Drawing.SystemColors.ButtonFace
        Me.MenuQuitter.Name = "MenuQuitter"
        Me.MenuQuitter.Padding = New System.Windows.Forms.Padding(0)
        Me.MenuQuitter.Size = New System.Drawing.Size(52, 31)
        Me.MenuQuitter.Text = "Fin"
        '
        'MenuPrenom
        '
        Me.MenuPrenom.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuPrenomA, Me.MenuPrenomB, Me.MenuPrenomD, Me.MenuPrenomE, Me.MenuPrenomF, Me.MenuPrenomG, Me.MenuPrenomH, Me.MenuPrenomI, Me.MenuPrenomJ, Me.MenuPrenomK, Me.MenuPrenomL, Me.MenuPrenomM, Me.MenuCtrlN, Me.MenuPrenomO, Me.MenuPrenomP, Me.MenuPrenomQ, Me.MenuPrenomR, Me.MenuPrenomS, Me.MenuPrenomT, Me.MenuPrenomU, Me.MenuPrenomW, Me.MenuPrenomMajA, Me.MenuPrenomMajB, Me.MenuPrenomMajD, Me.MenuPrenomMajE, Me.MenuPrenomMajF, Me.MenuPrenomMajG, Me.MenuPrenomMajH, Me.MenuPrenomMajI, Me.MenuPrenomMajJ, Me.MenuPrenomMajK, Me.MenuPrenomMajL, Me.MenuPrenomMajM, Me.MenuPrenomMajN, Me.MenuPrenomMajO, Me.MenuPrenomMajP, Me.MenuPrenomMajQ, Me.MenuPrenomMajR, Me.MenuPrenomMajS, Me.MenuPrenomMajT, Me.MenuPrenomMajU, Me.MenuPrenomMajW})
        Me.MenuPrenom.Name = "MenuPrenom"
        Me.MenuPrenom.Size = New System.Drawing.Size(91, 31)
        Me.MenuPrenom.Text = "Prénoms"
        Me.MenuPrenom.Visible = False
        '
        'MenuPrenomA
        '
        Me.MenuPrenomA.Name = "MenuPrenomA"
        Me.MenuPrenomA.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.MenuPrenomA.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomA.Text = "Ctrl+A"
        '
        'MenuPrenomB
        '
        Me.MenuPrenomB.Name = "MenuPrenomB"
        Me.MenuPrenomB.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.MenuPrenomB.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomB.Text = "Ctrl+B"
        '
        'MenuPrenomD
        '
        Me.MenuPrenomD.Name = "MenuPrenomD"
        Me.MenuPrenomD.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.MenuPrenomD.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomD.Text = "Ctrl+D"
        '
        'MenuPrenomE
        '
        Me.MenuPrenomE.Name = "MenuPrenomE"
        Me.MenuPrenomE.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.MenuPrenomE.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomE.Text = "Ctrl+E"
        '
        'MenuPrenomF
        '
        Me.MenuPrenomF.Name = "MenuPrenomF"
        Me.MenuPrenomF.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.MenuPrenomF.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomF.Text = "Ctrl+F"
        '
        'MenuPrenomG
        '
        Me.MenuPrenomG.Name = "MenuPrenomG"
        Me.MenuPrenomG.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.MenuPrenomG.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomG.Text = "Ctrl+G"
        '
        'MenuPrenomH
        '
        Me.MenuPrenomH.Name = "MenuPrenomH"
        Me.MenuPrenomH.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.MenuPrenomH.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomH.Text = "Ctrl+H"
        '
        'MenuPrenomI
        '
        Me.MenuPrenomI.Name = "MenuPrenomI"
        Me.MenuPrenomI.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.MenuPrenomI.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomI.Text = "Ctrl+I"
        '
        'MenuPrenomJ
        '
        Me.MenuPrenomJ.Name = "MenuPrenomJ"
        Me.MenuPrenomJ.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.J), System.Windows.Forms.Keys)
        Me.MenuPrenomJ.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomJ.Text = "Ctrl+J"
        '
        'MenuPrenomK
        '
        Me.MenuPrenomK.Name = "MenuPrenomK"
        Me.MenuPrenomK.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.MenuPrenomK.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomK.Text = "Ctrl+K"
        '
        'MenuPrenomL
        '
        Me.MenuPrenomL.Name = "MenuPrenomL"
        Me.MenuPrenomL.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.MenuPrenomL.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomL.Text = "Ctrl+L"
        '
        'MenuPrenomM
        '
        Me.MenuPrenomM.Name = "MenuPrenomM"
        Me.MenuPrenomM.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.MenuPrenomM.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomM.Text = "Ctrl+M"
        '
        'MenuCtrlN
        '
        Me.MenuCtrlN.Name = "MenuCtrlN"
        Me.MenuCtrlN.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.MenuCtrlN.Size = New System.Drawing.Size(294, 28)
        Me.MenuCtrlN.Text = "Ctrl+N"
        '
        'MenuPrenomO
        '
        Me.MenuPrenomO.Name = "MenuPrenomO"
        Me.MenuPrenomO.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.MenuPrenomO.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomO.Text = "Ctrl+O"
        '
        'MenuPrenomP
        '
        Me.MenuPrenomP.Name = "MenuPrenomP"
        Me.MenuPrenomP.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.MenuPrenomP.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomP.Text = "Ctrl+P"
        '
        'MenuPrenomQ
        '
        Me.MenuPrenomQ.Name = "MenuPrenomQ"
        Me.MenuPrenomQ.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.MenuPrenomQ.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomQ.Text = "Ctrl+Q"
        '
        'MenuPrenomR
        '
        Me.MenuPrenomR.Name = "MenuPrenomR"
        Me.MenuPrenomR.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.MenuPrenomR.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomR.Text = "Ctrl+R"
        '
        'MenuPrenomS
        '
        Me.MenuPrenomS.Name = "MenuPrenomS"
        Me.MenuPrenomS.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.MenuPrenomS.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomS.Text = "Ctrl+S"
        '
        'MenuPrenomT
        '
        Me.MenuPrenomT.Name = "MenuPrenomT"
        Me.MenuPrenomT.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.MenuPrenomT.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomT.Text = "Ctrl+T"
        '
        'MenuPrenomU
        '
        Me.MenuPrenomU.Name = "MenuPrenomU"
        Me.MenuPrenomU.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.MenuPrenomU.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomU.Text = "Ctrl+U"
        '
        'MenuPrenomW
        '
        Me.MenuPrenomW.Name = "MenuPrenomW"
        Me.MenuPrenomW.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.MenuPrenomW.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomW.Text = "Ctrl+W"
        '
        'MenuPrenomMajA
        '
        Me.MenuPrenomMajA.Name = "MenuPrenomMajA"
        Me.MenuPrenomMajA.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.MenuPrenomMajA.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomMajA.Text = "Ctrl+Maj+A"
        '
        'MenuPrenomMajB
        '
        Me.MenuPrenomMajB.Name = "MenuPrenomMajB"
        Me.MenuPrenomMajB.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.MenuPrenomMajB.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomMajB.Text = "Ctrl+Maj+B"
        '
        'MenuPrenomMajD
        '
        Me.MenuPrenomMajD.Name = "MenuPrenomMajD"
        Me.MenuPrenomMajD.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.MenuPrenomMajD.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomMajD.Text = "Ctrl+Maj+D"
        '
        'MenuPrenomMajE
        '
        Me.MenuPrenomMajE.Name = "MenuPrenomMajE"
        Me.MenuPrenomMajE.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.MenuPrenomMajE.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomMajE.Text = "Ctrl+Maj+E"
        '
        'MenuPrenomMajF
        '
        Me.MenuPrenomMajF.Name = "MenuPrenomMajF"
        Me.MenuPrenomMajF.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.MenuPrenomMajF.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomMajF.Text = "Ctrl+Maj+F"
        '
        'MenuPrenomMajG
        '
        Me.MenuPrenomMajG.Name = "MenuPrenomMajG"
        Me.MenuPrenomMajG.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.MenuPrenomMajG.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomMajG.Text = "Ctrl+Maj+G"
        '
        'MenuPrenomMajH
        '
        Me.MenuPrenomMajH.Name = "MenuPrenomMajH"
        Me.MenuPrenomMajH.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.MenuPrenomMajH.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomMajH.Text = "Ctrl+Maj+H"
        '
        'MenuPrenomMajI
        '
        Me.MenuPrenomMajI.Name = "MenuPrenomMajI"
        Me.MenuPrenomMajI.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.MenuPrenomMajI.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomMajI.Text = "Ctrl+Maj+I"
        '
        'MenuPrenomMajJ
        '
        Me.MenuPrenomMajJ.Name = "MenuPrenomMajJ"
        Me.MenuPrenomMajJ.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.J), System.Windows.Forms.Keys)
        Me.MenuPrenomMajJ.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomMajJ.Text = "Ctrl+Maj+J"
        '
        'MenuPrenomMajK
        '
        Me.MenuPrenomMajK.Name = "MenuPrenomMajK"
        Me.MenuPrenomMajK.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.MenuPrenomMajK.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomMajK.Text = "Ctrl+Maj+K"
        '
        'MenuPrenomMajL
        '
        Me.MenuPrenomMajL.Name = "MenuPrenomMajL"
        Me.MenuPrenomMajL.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.MenuPrenomMajL.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomMajL.Text = "Ctrl+Maj+L"
        '
        'MenuPrenomMajM
        '
        Me.MenuPrenomMajM.Name = "MenuPrenomMajM"
        Me.MenuPrenomMajM.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.MenuPrenomMajM.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomMajM.Text = "Ctrl+Maj+M"
        '
        'MenuPrenomMajN
        '
        Me.MenuPrenomMajN.Name = "MenuPrenomMajN"
        Me.MenuPrenomMajN.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.MenuPrenomMajN.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomMajN.Text = "Ctrl+Maj+N"
        '
        'MenuPrenomMajO
        '
        Me.MenuPrenomMajO.Name = "MenuPrenomMajO"
        Me.MenuPrenomMajO.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.MenuPrenomMajO.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomMajO.Text = "Ctrl+Maj+O"
        '
        'MenuPrenomMajP
        '
        Me.MenuPrenomMajP.Name = "MenuPrenomMajP"
        Me.MenuPrenomMajP.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.MenuPrenomMajP.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomMajP.Text = "Ctrl+Maj+P"
        '
        'MenuPrenomMajQ
        '
        Me.MenuPrenomMajQ.Name = "MenuPrenomMajQ"
        Me.MenuPrenomMajQ.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.MenuPrenomMajQ.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomMajQ.Text = "Ctrl+Maj+Q"
        '
        'MenuPrenomMajR
        '
        Me.MenuPrenomMajR.Name = "MenuPrenomMajR"
        Me.MenuPrenomMajR.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.MenuPrenomMajR.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomMajR.Text = "Ctrl+Maj+R"
        '
        'MenuPrenomMajS
        '
        Me.MenuPrenomMajS.Name = "MenuPrenomMajS"
        Me.MenuPrenomMajS.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.MenuPrenomMajS.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomMajS.Text = "Ctrl+Maj+S"
        '
        'MenuPrenomMajT
        '
        Me.MenuPrenomMajT.Name = "MenuPrenomMajT"
        Me.MenuPrenomMajT.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.MenuPrenomMajT.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomMajT.Text = "Ctrl+Maj+T"
        '
        'MenuPrenomMajU
        '
        Me.MenuPrenomMajU.Name = "MenuPrenomMajU"
        Me.MenuPrenomMajU.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.MenuPrenomMajU.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomMajU.Text = "Ctrl+Maj+U"
        '
        'MenuPrenomMajW
        '
        Me.MenuPrenomMajW.Name = "MenuPrenomMajW"
        Me.MenuPrenomMajW.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.MenuPrenomMajW.Size = New System.Drawing.Size(294, 28)
        Me.MenuPrenomMajW.Text = "Ctrl+Maj+W"
        '
        'Tempo
        '
        Me.Tempo.Interval = 600000
        '
        'CadreActe
        '
        Me.CadreActe.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CadreActe.Controls.Add(Me.BoutonAjout)
        Me.CadreActe.Controls.Add(Me.BoutonDupliquer)
        Me.CadreActe.Controls.Add(Me.LabelActeNum)
        Me.CadreActe.Controls.Add(Me.NumAct)
        Me.CadreActe.Controls.Add(Me.BoutonSuiv)
        Me.CadreActe.Controls.Add(Me.BoutonPrec)
        Me.CadreActe.Controls.Add(Me.BoutonVa1)
        Me.CadreActe.Controls.Add(Me.BoutonVaDernier)
        Me.CadreActe.Controls.Add(Me.LabelActeDate)
        Me.CadreActe.Controls.Add(Me.DateActe)
        Me.CadreActe.Controls.Add(Me.LabelDateRepu)
        Me.CadreActe.Controls.Add(Me.LabelActeNote)
        Me.CadreActe.Controls.Add(Me.NotesActe)
        Me.CadreActe.Controls.Add(Me.BoutonSuppr)
        Me.CadreActe.Controls.Add(Me.LabelCleUnique)
        Me.CadreActe.Controls.Add(Me.CleUnique)
        Me.CadreActe.Controls.Add(Me.LabelLieuActe)
        Me.CadreActe.Controls.Add(Me.LieuActe)
        Me.CadreActe.Controls.Add(Me.LabelSousLieuActe)
        Me.CadreActe.Controls.Add(Me.SousLieuActe)
        Me.CadreActe.Controls.Add(Me.LabelSourceActe)
        Me.CadreActe.Controls.Add(Me.SourceActe)
        Me.CadreActe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CadreActe.Location = New System.Drawing.Point(4, 31)
        Me.CadreActe.Margin = New System.Windows.Forms.Padding(4)
        Me.CadreActe.Name = "CadreActe"
        Me.CadreActe.Padding = New System.Windows.Forms.Padding(4)
        Me.CadreActe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CadreActe.Size = New System.Drawing.Size(1216, 82)
        Me.CadreActe.TabIndex = 1
        Me.CadreActe.TabStop = False
        Me.CadreActe.Text = "Relevé"
        Me.CadreActe.Visible = False
        '
        'BoutonAjout
        '
        Me.BoutonAjout.BackColor = System.Drawing.SystemColors.Control
        Me.BoutonAjout.Cursor = System.Windows.Forms.Cursors.Default
        Me.BoutonAjout.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonAjout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BoutonAjout.Location = New System.Drawing.Point(11, 18)
        Me.BoutonAjout.Margin = New System.Windows.Forms.Padding(4)
        Me.BoutonAjout.Name = "BoutonAjout"
        Me.BoutonAjout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BoutonAjout.Size = New System.Drawing.Size(80, 32)
        Me.BoutonAjout.TabIndex = 0
        Me.BoutonAjout.Text = "&Ajouter"
        Me.BoutonAjout.UseVisualStyleBackColor = False
        '
        'BoutonDupliquer
        '
        Me.BoutonDupliquer.Image = CType(resources.GetObject("BoutonDupliquer.Image"), System.Drawing.Image)
        Me.BoutonDupliquer.Location = New System.Drawing.Point(98, 18)
        Me.BoutonDupliquer.Name = "BoutonDupliquer"
        Me.BoutonDupliquer.Size = New System.Drawing.Size(25, 26)
        Me.BoutonDupliquer.TabIndex = 1
        Me.BoutonDupliquer.TabStop = False
        Me.BoutonDupliquer.UseVisualStyleBackColor = True
        Me.BoutonDupliquer.Visible = False
        '
        'LabelActeNum
        '
        Me.LabelActeNum.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LabelActeNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelActeNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelActeNum.Location = New System.Drawing.Point(146, 23)
        Me.LabelActeNum.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelActeNum.Name = "LabelActeNum"
        Me.LabelActeNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelActeNum.Size = New System.Drawing.Size(24, 17)
        Me.LabelActeNum.TabIndex = 2
        Me.LabelActeNum.Text = "n°"
        '
        'NumAct
        '
        Me.NumAct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumAct.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumAct.Location = New System.Drawing.Point(216, 20)
        Me.NumAct.Name = "NumAct"
        Me.NumAct.Size = New System.Drawing.Size(49, 26)
        Me.NumAct.TabIndex = 5
        Me.NumAct.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BoutonSuiv
        '
        Me.BoutonSuiv.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonSuiv.Location = New System.Drawing.Point(267, 18)
        Me.BoutonSuiv.Name = "BoutonSuiv"
        Me.BoutonSuiv.Size = New System.Drawing.Size(21, 26)
        Me.BoutonSuiv.TabIndex = 6
        Me.BoutonSuiv.TabStop = False
        Me.BoutonSuiv.Text = "+"
        Me.BoutonSuiv.UseVisualStyleBackColor = True
        '
        'BoutonPrec
        '
        Me.BoutonPrec.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonPrec.Location = New System.Drawing.Point(193, 18)
        Me.BoutonPrec.Name = "BoutonPrec"
        Me.BoutonPrec.Size = New System.Drawing.Size(21, 26)
        Me.BoutonPrec.TabIndex = 4
        Me.BoutonPrec.TabStop = False
        Me.BoutonPrec.Text = "—"
        Me.BoutonPrec.UseVisualStyleBackColor = True
        '
        'BoutonVa1
        '
        Me.BoutonVa1.Location = New System.Drawing.Point(170, 18)
        Me.BoutonVa1.Name = "BoutonVa1"
        Me.BoutonVa1.Size = New System.Drawing.Size(21, 26)
        Me.BoutonVa1.TabIndex = 3
        Me.BoutonVa1.TabStop = False
        Me.BoutonVa1.Text = "1"
        Me.BoutonVa1.UseVisualStyleBackColor = True
        '
        'BoutonVaDernier
        '
        Me.BoutonVaDernier.Location = New System.Drawing.Point(289, 18)
        Me.BoutonVaDernier.Name = "BoutonVaDernier"
        Me.BoutonVaDernier.Size = New System.Drawing.Size(57, 26)
        Me.BoutonVaDernier.TabIndex = 7
        Me.BoutonVaDernier.TabStop = False
        Me.BoutonVaDernier.Text = "1"
        Me.BoutonVaDernier.UseVisualStyleBackColor = True
        '
        'LabelActeDate
        '
        Me.LabelActeDate.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LabelActeDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelActeDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelActeDate.Location = New System.Drawing.Point(395, 23)
        Me.LabelActeDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelActeDate.Name = "LabelActeDate"
        Me.LabelActeDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelActeDate.Size = New System.Drawing.Size(70, 20)
        Me.LabelActeDate.TabIndex = 8
        Me.LabelActeDate.Tag = ""
        Me.LabelActeDate.Text = "Date"
        Me.LabelActeDate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DateActe
        '
        Me.DateActe.BackColor = System.Drawing.SystemColors.Window
        Me.DateActe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DateActe.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DateActe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DateActe.Location = New System.Drawing.Point(465, 20)
        Me.DateActe.Margin = New System.Windows.Forms.Padding(4)
        Me.DateActe.MaxLength = 10
        Me.DateActe.Name = "DateActe"
        Me.DateActe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DateActe.Size = New System.Drawing.Size(80, 26)
        Me.DateActe.TabIndex = 9
        '
        'LabelDateRepu
        '
        Me.LabelDateRepu.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LabelDateRepu.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelDateRepu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelDateRepu.Location = New System.Drawing.Point(553, 23)
        Me.LabelDateRepu.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelDateRepu.Name = "LabelDateRepu"
        Me.LabelDateRepu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelDateRepu.Size = New System.Drawing.Size(88, 21)
        Me.LabelDateRepu.TabIndex = 10
        Me.LabelDateRepu.Text = "_"
        '
        'LabelActeNote
        '
        Me.LabelActeNote.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LabelActeNote.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelActeNote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelActeNote.Location = New System.Drawing.Point(716, 23)
        Me.LabelActeNote.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelActeNote.Name = "LabelActeNote"
        Me.LabelActeNote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelActeNote.Size = New System.Drawing.Size(50, 21)
        Me.LabelActeNote.TabIndex = 11
        Me.LabelActeNote.Text = "Notes"
        '
        'NotesActe
        '
        Me.NotesActe.BackColor = System.Drawing.SystemColors.Window
        Me.NotesActe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NotesActe.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NotesActe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NotesActe.Location = New System.Drawing.Point(769, 21)
        Me.NotesActe.Margin = New System.Windows.Forms.Padding(4)
        Me.NotesActe.MaxLength = 0
        Me.NotesActe.Multiline = True
        Me.NotesActe.Name = "NotesActe"
        Me.NotesActe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NotesActe.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.NotesActe.Size = New System.Drawing.Size(260, 53)
        Me.NotesActe.TabIndex = 12
        Me.NotesActe.Visible = False
        '
        'BoutonSuppr
        '
        Me.BoutonSuppr.Location = New System.Drawing.Point(1120, 18)
        Me.BoutonSuppr.Name = "BoutonSuppr"
        Me.BoutonSuppr.Size = New System.Drawing.Size(87, 26)
        Me.BoutonSuppr.TabIndex = 13
        Me.BoutonSuppr.TabStop = False
        Me.BoutonSuppr.Text = "Supprimer"
        Me.BoutonSuppr.UseVisualStyleBackColor = True
        '
        'LabelCleUnique
        '
        Me.LabelCleUnique.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LabelCleUnique.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelCleUnique.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelCleUnique.Location = New System.Drawing.Point(10, 54)
        Me.LabelCleUnique.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelCleUnique.Name = "LabelCleUnique"
        Me.LabelCleUnique.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelCleUnique.Size = New System.Drawing.Size(95, 20)
        Me.LabelCleUnique.TabIndex = 14
        Me.LabelCleUnique.Tag = ""
        Me.LabelCleUnique.Text = "N° clé unique"
        '
        'CleUnique
        '
        Me.CleUnique.BackColor = System.Drawing.SystemColors.Control
        Me.CleUnique.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CleUnique.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CleUnique.Location = New System.Drawing.Point(105, 51)
        Me.CleUnique.Margin = New System.Windows.Forms.Padding(4)
        Me.CleUnique.MaxLength = 10
        Me.CleUnique.Name = "CleUnique"
        Me.CleUnique.ReadOnly = True
        Me.CleUnique.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CleUnique.Size = New System.Drawing.Size(108, 26)
        Me.CleUnique.TabIndex = 15
        Me.CleUnique.TabStop = False
        '
        'LabelLieuActe
        '
        Me.LabelLieuActe.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LabelLieuActe.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelLieuActe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelLieuActe.Location = New System.Drawing.Point(220, 54)
        Me.LabelLieuActe.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelLieuActe.Name = "LabelLieuActe"
        Me.LabelLieuActe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelLieuActe.Size = New System.Drawing.Size(40, 20)
        Me.LabelLieuActe.TabIndex = 16
        Me.LabelLieuActe.Tag = ""
        Me.LabelLieuActe.Text = "Lieu"
        Me.LabelLieuActe.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LieuActe
        '
        Me.LieuActe.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.LieuActe.BackColor = System.Drawing.SystemColors.Window
        Me.LieuActe.Cursor = System.Windows.Forms.Cursors.Default
        Me.LieuActe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LieuActe.IntegralHeight = False
        Me.LieuActe.Location = New System.Drawing.Point(267, 51)
        Me.LieuActe.Name = "LieuActe"
        Me.LieuActe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LieuActe.Size = New System.Drawing.Size(180, 28)
        Me.LieuActe.TabIndex = 17
        '
        'LabelSousLieuActe
        '
        Me.LabelSousLieuActe.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LabelSousLieuActe.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelSousLieuActe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelSousLieuActe.Location = New System.Drawing.Point(460, 54)
        Me.LabelSousLieuActe.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelSousLieuActe.Name = "LabelSousLieuActe"
        Me.LabelSousLieuActe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelSousLieuActe.Size = New System.Drawing.Size(125, 20)
        Me.LabelSousLieuActe.TabIndex = 18
        Me.LabelSousLieuActe.Tag = ""
        Me.LabelSousLieuActe.Text = "Lieu-dit, paroisse"
        Me.LabelSousLieuActe.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SousLieuActe
        '
        Me.SousLieuActe.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.SousLieuActe.BackColor = System.Drawing.SystemColors.Window
        Me.SousLieuActe.Cursor = System.Windows.Forms.Cursors.Default
        Me.SousLieuActe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SousLieuActe.IntegralHeight = False
        Me.SousLieuActe.Location = New System.Drawing.Point(592, 51)
        Me.SousLieuActe.Name = "SousLieuActe"
        Me.SousLieuActe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SousLieuActe.Size = New System.Drawing.Size(170, 28)
        Me.SousLieuActe.TabIndex = 19
        '
        'LabelSourceActe
        '
        Me.LabelSourceActe.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LabelSourceActe.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelSourceActe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelSourceActe.Location = New System.Drawing.Point(1037, 28)
        Me.LabelSourceActe.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelSourceActe.Name = "LabelSourceActe"
        Me.LabelSourceActe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelSourceActe.Size = New System.Drawing.Size(60, 20)
        Me.LabelSourceActe.TabIndex = 20
        Me.LabelSourceActe.Tag = ""
        Me.LabelSourceActe.Text = "Source"
        Me.LabelSourceActe.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SourceActe
        '
        Me.SourceActe.BackColor = System.Drawing.SystemColors.Window
        Me.SourceActe.Cursor = System.Windows.Forms.Cursors.Default
        Me.SourceActe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SourceActe.IntegralHeight = False
        Me.SourceActe.Location = New System.Drawing.Point(1037, 51)
        Me.SourceActe.Margin = New System.Windows.Forms.Padding(4)
        Me.SourceActe.MaxDropDownItems = 12
        Me.SourceActe.Name = "SourceActe"
        Me.SourceActe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SourceActe.Size = New System.Drawing.Size(170, 28)
        Me.SourceActe.TabIndex = 21
        '
        'CadrePers1
        '
        Me.CadrePers1.BackColor = System.Drawing.Color.LightYellow
        Me.CadrePers1.Controls.Add(Me.LabelPers1Nom)
        Me.CadrePers1.Controls.Add(Me.Nom1)
        Me.CadrePers1.Controls.Add(Me.LabelPers1Prenoms)
        Me.CadrePers1.Controls.Add(Me.Prenoms1)
        Me.CadrePers1.Controls.Add(Me.LabelPers1Age)
        Me.CadrePers1.Controls.Add(Me.Age1)
        Me.CadrePers1.Controls.Add(Me.LabelAgeCalc1)
        Me.CadrePers1.Controls.Add(Me.LabelSexe)
        Me.CadrePers1.Controls.Add(Me.Sexe)
        Me.CadrePers1.Controls.Add(Me.LabelPers1Prof)
        Me.CadrePers1.Controls.Add(Me.Prof1)
        Me.CadrePers1.Controls.Add(Me.LabelPers1Note)
        Me.CadrePers1.Controls.Add(Me.Note1)
        Me.CadrePers1.Controls.Add(Me.LabelPers1DatNai)
        Me.CadrePers1.Controls.Add(Me.DateNais1)
        Me.CadrePers1.Controls.Add(Me.LabelDateNaisRepu)
        Me.CadrePers1.Controls.Add(Me.LabelPers1LieuOri)
        Me.CadrePers1.Controls.Add(Me.LieuOri1)
        Me.CadrePers1.Controls.Add(Me.LabelPere1)
        Me.CadrePers1.Controls.Add(Me.LabelMere1)
        Me.CadrePers1.Controls.Add(Me.LabelVeuv1)
        Me.CadrePers1.Controls.Add(Me.LabelNomParents1)
        Me.CadrePers1.Controls.Add(Me.LabelPrenParents1)
        Me.CadrePers1.Controls.Add(Me.LabelAgeParents1)
        Me.CadrePers1.Controls.Add(Me.LabelProfParents1)
        Me.CadrePers1.Controls.Add(Me.LabelDateDecesParentsVeuv1)
        Me.CadrePers1.Controls.Add(Me.LabelLieuDecesParentsVeuv1)
        Me.CadrePers1.Controls.Add(Me.LabelNotesParents1)
        Me.CadrePers1.Controls.Add(Me.NomPere1)
        Me.CadrePers1.Controls.Add(Me.PrenPere1)
        Me.CadrePers1.Controls.Add(Me.AgePere1)
        Me.CadrePers1.Controls.Add(Me.ProfPere1)
        Me.CadrePers1.Controls.Add(Me.CheckPereDecede1)
        Me.CadrePers1.Controls.Add(Me.DateDecesPere1)
        Me.CadrePers1.Controls.Add(Me.LieuDecesPere1)
        Me.CadrePers1.Controls.Add(Me.NotePere1)
        Me.CadrePers1.Controls.Add(Me.NomMere1)
        Me.CadrePers1.Controls.Add(Me.PrenMere1)
        Me.CadrePers1.Controls.Add(Me.AgeMere1)
        Me.CadrePers1.Controls.Add(Me.ProfMere1)
        Me.CadrePers1.Controls.Add(Me.CheckMereDecede1)
        Me.CadrePers1.Controls.Add(Me.DateDecesMere1)
        Me.CadrePers1.Controls.Add(Me.LieuDecesMere1)
        Me.CadrePers1.Controls.Add(Me.NoteMere1)
        Me.CadrePers1.Controls.Add(Me.NomVeuv1)
        Me.CadrePers1.Controls.Add(Me.PrenVeuv1)
        Me.CadrePers1.Controls.Add(Me.ProfVeuv1)
        Me.CadrePers1.Controls.Add(Me.DateDecesVeuv1)
        Me.CadrePers1.Controls.Add(Me.LieuDecesVeuv1)
        Me.CadrePers1.Controls.Add(Me.NoteVeuv1)
        Me.CadrePers1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CadrePers1.Location = New System.Drawing.Point(4, 121)
        Me.CadrePers1.Margin = New System.Windows.Forms.Padding(4)
        Me.CadrePers1.Name = "CadrePers1"
        Me.CadrePers1.Padding = New System.Windows.Forms.Padding(4)
        Me.CadrePers1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CadrePers1.Size = New System.Drawing.Size(604, 414)
        Me.CadrePers1.TabIndex = 2
        Me.CadrePers1.TabStop = False
        Me.CadrePers1.Text = "Personne 1"
        Me.CadrePers1.Visible = False
        '
        'LabelPers1Nom
        '
        Me.LabelPers1Nom.BackColor = System.Drawing.Color.LightYellow
        Me.LabelPers1Nom.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelPers1Nom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelPers1Nom.Location = New System.Drawing.Point(8, 20)
        Me.LabelPers1Nom.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelPers1Nom.Name = "LabelPers1Nom"
        Me.LabelPers1Nom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelPers1Nom.Size = New System.Drawing.Size(97, 21)
        Me.LabelPers1Nom.TabIndex = 0
        Me.LabelPers1Nom.Text = "NOM"
        '
        'Nom1
        '
        Me.Nom1.BackColor = System.Drawing.SystemColors.Window
        Me.Nom1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Nom1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Nom1.IntegralHeight = False
        Me.Nom1.Location = New System.Drawing.Point(157, 17)
        Me.Nom1.Margin = New System.Windows.Forms.Padding(4)
        Me.Nom1.MaxDropDownItems = 12
        Me.Nom1.Name = "Nom1"
        Me.Nom1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Nom1.Size = New System.Drawing.Size(260, 28)
        Me.Nom1.Sorted = True
        Me.Nom1.TabIndex = 1
        '
        'LabelPers1Prenoms
        '
        Me.LabelPers1Prenoms.BackColor = System.Drawing.Color.LightYellow
        Me.LabelPers1Prenoms.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelPers1Prenoms.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelPers1Prenoms.Location = New System.Drawing.Point(8, 47)
        Me.LabelPers1Prenoms.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelPers1Prenoms.Name = "LabelPers1Prenoms"
        Me.LabelPers1Prenoms.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelPers1Prenoms.Size = New System.Drawing.Size(97, 21)
        Me.LabelPers1Prenoms.TabIndex = 2
        Me.LabelPers1Prenoms.Text = "Prénoms"
        '
        'Prenoms1
        '
        Me.Prenoms1.BackColor = System.Drawing.SystemColors.Window
        Me.Prenoms1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Prenoms1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Prenoms1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Prenoms1.IntegralHeight = False
        Me.Prenoms1.Location = New System.Drawing.Point(157, 44)
        Me.Prenoms1.Margin = New System.Windows.Forms.Padding(4)
        Me.Prenoms1.MaxDropDownItems = 12
        Me.Prenoms1.Name = "Prenoms1"
        Me.Prenoms1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Prenoms1.Size = New System.Drawing.Size(260, 28)
        Me.Prenoms1.Sorted = True
        Me.Prenoms1.TabIndex = 3
        '
        'LabelPers1Age
        '
        Me.LabelPers1Age.BackColor = System.Drawing.Color.LightYellow
        Me.LabelPers1Age.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelPers1Age.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelPers1Age.Location = New System.Drawing.Point(425, 20)
        Me.LabelPers1Age.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelPers1Age.Name = "LabelPers1Age"
        Me.LabelPers1Age.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelPers1Age.Size = New System.Drawing.Size(40, 21)
        Me.LabelPers1Age.TabIndex = 4
        Me.LabelPers1Age.Text = "Âge"
        '
        'Age1
        '
        Me.Age1.BackColor = System.Drawing.SystemColors.Window
        Me.Age1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Age1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Age1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Age1.Location = New System.Drawing.Point(465, 17)
        Me.Age1.Margin = New System.Windows.Forms.Padding(4)
        Me.Age1.MaxLength = 20
        Me.Age1.Name = "Age1"
        Me.Age1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Age1.Size = New System.Drawing.Size(87, 26)
        Me.Age1.TabIndex = 5
        '
        'LabelAgeCalc1
        '
        Me.LabelAgeCalc1.BackColor = System.Drawing.Color.LightYellow
        Me.LabelAgeCalc1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelAgeCalc1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelAgeCalc1.Location = New System.Drawing.Point(553, 18)
        Me.LabelAgeCalc1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelAgeCalc1.Name = "LabelAgeCalc1"
        Me.LabelAgeCalc1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelAgeCalc1.Size = New System.Drawing.Size(44, 21)
        Me.LabelAgeCalc1.TabIndex = 6
        Me.LabelAgeCalc1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelSexe
        '
        Me.LabelSexe.BackColor = System.Drawing.Color.LightYellow
        Me.LabelSexe.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelSexe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelSexe.Location = New System.Drawing.Point(425, 47)
        Me.LabelSexe.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelSexe.Name = "LabelSexe"
        Me.LabelSexe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelSexe.Size = New System.Drawing.Size(88, 21)
        Me.LabelSexe.TabIndex = 7
        Me.LabelSexe.Text = "Sexe (M/F)"
        '
        'Sexe
        '
        Me.Sexe.BackColor = System.Drawing.SystemColors.Window
        Me.Sexe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sexe.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Sexe.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sexe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sexe.Location = New System.Drawing.Point(521, 44)
        Me.Sexe.Margin = New System.Windows.Forms.Padding(4)
        Me.Sexe.MaxLength = 1
        Me.Sexe.Name = "Sexe"
        Me.Sexe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sexe.Size = New System.Drawing.Size(31, 26)
        Me.Sexe.TabIndex = 8
        '
        'LabelPers1Prof
        '
        Me.LabelPers1Prof.BackColor = System.Drawing.Color.LightYellow
        Me.LabelPers1Prof.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelPers1Prof.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelPers1Prof.Location = New System.Drawing.Point(8, 74)
        Me.LabelPers1Prof.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelPers1Prof.Name = "LabelPers1Prof"
        Me.LabelPers1Prof.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelPers1Prof.Size = New System.Drawing.Size(97, 21)
        Me.LabelPers1Prof.TabIndex = 9
        Me.LabelPers1Prof.Text = "Profession"
        '
        'Prof1
        '
        Me.Prof1.BackColor = System.Drawing.SystemColors.Window
        Me.Prof1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Prof1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Prof1.IntegralHeight = False
        Me.Prof1.Location = New System.Drawing.Point(157, 71)
        Me.Prof1.Margin = New System.Windows.Forms.Padding(4)
        Me.Prof1.MaxDropDownItems = 12
        Me.Prof1.Name = "Prof1"
        Me.Prof1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Prof1.Size = New System.Drawing.Size(260, 28)
        Me.Prof1.Sorted = True
        Me.Prof1.TabIndex = 10
        '
        'LabelPers1Note
        '
        Me.LabelPers1Note.BackColor = System.Drawing.Color.LightYellow
        Me.LabelPers1Note.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelPers1Note.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelPers1Note.Location = New System.Drawing.Point(8, 101)
        Me.LabelPers1Note.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelPers1Note.Name = "LabelPers1Note"
        Me.LabelPers1Note.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelPers1Note.Size = New System.Drawing.Size(97, 21)
        Me.LabelPers1Note.TabIndex = 11
        Me.LabelPers1Note.Text = "Notes"
        '
        'Note1
        '
        Me.Note1.AcceptsReturn = True
        Me.Note1.BackColor = System.Drawing.SystemColors.Window
        Me.Note1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Note1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Note1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Note1.Location = New System.Drawing.Point(157, 98)
        Me.Note1.Margin = New System.Windows.Forms.Padding(4)
        Me.Note1.MaxLength = 0
        Me.Note1.Multiline = True
        Me.Note1.Name = "Note1"
        Me.Note1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Note1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Note1.Size = New System.Drawing.Size(439, 54)
        Me.Note1.TabIndex = 12
        '
        'LabelPers1DatNai
        '
        Me.LabelPers1DatNai.BackColor = System.Drawing.Color.LightYellow
        Me.LabelPers1DatNai.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelPers1DatNai.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelPers1DatNai.Location = New System.Drawing.Point(8, 158)
        Me.LabelPers1DatNai.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelPers1DatNai.Name = "LabelPers1DatNai"
        Me.LabelPers1DatNai.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelPers1DatNai.Size = New System.Drawing.Size(140, 21)
        Me.LabelPers1DatNai.TabIndex = 13
        Me.LabelPers1DatNai.Text = "Date de naissance"
        '
        'DateNais1
        '
        Me.DateNais1.BackColor = System.Drawing.SystemColors.Window
        Me.DateNais1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DateNais1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DateNais1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DateNais1.Location = New System.Drawing.Point(157, 155)
        Me.DateNais1.Margin = New System.Windows.Forms.Padding(4)
        Me.DateNais1.MaxLength = 10
        Me.DateNais1.Name = "DateNais1"
        Me.DateNais1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DateNais1.Size = New System.Drawing.Size(90, 26)
        Me.DateNais1.TabIndex = 14
        '
        'LabelDateNaisRepu
        '
        Me.LabelDateNaisRepu.BackColor = System.Drawing.Color.LightYellow
        Me.LabelDateNaisRepu.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelDateNaisRepu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelDateNaisRepu.Location = New System.Drawing.Point(10, 178)
        Me.LabelDateNaisRepu.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelDateNaisRepu.Name = "LabelDateNaisRepu"
        Me.LabelDateNaisRepu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelDateNaisRepu.Size = New System.Drawing.Size(120, 21)
        Me.LabelDateNaisRepu.TabIndex = 15
        '
        'LabelPers1LieuOri
        '
        Me.LabelPers1LieuOri.BackColor = System.Drawing.Color.LightYellow
        Me.LabelPers1LieuOri.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelPers1LieuOri.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelPers1LieuOri.Location = New System.Drawing.Point(264, 158)
        Me.LabelPers1LieuOri.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelPers1LieuOri.Name = "LabelPers1LieuOri"
        Me.LabelPers1LieuOri.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelPers1LieuOri.Size = New System.Drawing.Size(98, 21)
        Me.LabelPers1LieuOri.TabIndex = 16
        Me.LabelPers1LieuOri.Text = "Lieu d'origine"
        '
        'LieuOri1
        '
        Me.LieuOri1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.LieuOri1.BackColor = System.Drawing.SystemColors.Window
        Me.LieuOri1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LieuOri1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LieuOri1.IntegralHeight = False
        Me.LieuOri1.Location = New System.Drawing.Point(370, 155)
        Me.LieuOri1.Margin = New System.Windows.Forms.Padding(4)
        Me.LieuOri1.MaxDropDownItems = 12
        Me.LieuOri1.Name = "LieuOri1"
        Me.LieuOri1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LieuOri1.Size = New System.Drawing.Size(226, 28)
        Me.LieuOri1.TabIndex = 17
        '
        'LabelPere1
        '
        Me.LabelPere1.BackColor = System.Drawing.Color.LightYellow
        Me.LabelPere1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelPere1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelPere1.Location = New System.Drawing.Point(134, 185)
        Me.LabelPere1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelPere1.Name = "LabelPere1"
        Me.LabelPere1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelPere1.Size = New System.Drawing.Size(80, 21)
        Me.LabelPere1.TabIndex = 18
        Me.LabelPere1.Text = "Père"
        Me.LabelPere1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelMere1
        '
        Me.LabelMere1.BackColor = System.Drawing.Color.LightYellow
        Me.LabelMere1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMere1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelMere1.Location = New System.Drawing.Point(304, 185)
        Me.LabelMere1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelMere1.Name = "LabelMere1"
        Me.LabelMere1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMere1.Size = New System.Drawing.Size(80, 21)
        Me.LabelMere1.TabIndex = 34
        Me.LabelMere1.Text = "Mère"
        Me.LabelMere1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelVeuv1
        '
        Me.LabelVeuv1.BackColor = System.Drawing.Color.LightYellow
        Me.LabelVeuv1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelVeuv1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelVeuv1.Location = New System.Drawing.Point(472, 185)
        Me.LabelVeuv1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelVeuv1.Name = "LabelVeuv1"
        Me.LabelVeuv1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelVeuv1.Size = New System.Drawing.Size(80, 21)
        Me.LabelVeuv1.TabIndex = 43
        Me.LabelVeuv1.Text = "Veuvage"
        Me.LabelVeuv1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelNomParents1
        '
        Me.LabelNomParents1.BackColor = System.Drawing.Color.LightYellow
        Me.LabelNomParents1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelNomParents1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelNomParents1.Location = New System.Drawing.Point(8, 209)
        Me.LabelNomParents1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelNomParents1.Name = "LabelNomParents1"
        Me.LabelNomParents1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelNomParents1.Size = New System.Drawing.Size(80, 21)
        Me.LabelNomParents1.TabIndex = 19
        Me.LabelNomParents1.Text = "NOM"
        '
        'LabelPrenParents1
        '
        Me.LabelPrenParents1.BackColor = System.Drawing.Color.LightYellow
        Me.LabelPrenParents1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelPrenParents1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelPrenParents1.Location = New System.Drawing.Point(8, 236)
        Me.LabelPrenParents1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelPrenParents1.Name = "LabelPrenParents1"
        Me.LabelPrenParents1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelPrenParents1.Size = New System.Drawing.Size(80, 21)
        Me.LabelPrenParents1.TabIndex = 21
        Me.LabelPrenParents1.Text = "Prénoms"
        '
        'LabelAgeParents1
        '
        Me.LabelAgeParents1.BackColor = System.Drawing.Color.LightYellow
        Me.LabelAgeParents1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelAgeParents1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelAgeParents1.Location = New System.Drawing.Point(8, 263)
        Me.LabelAgeParents1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelAgeParents1.Name = "LabelAgeParents1"
        Me.LabelAgeParents1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelAgeParents1.Size = New System.Drawing.Size(80, 21)
        Me.LabelAgeParents1.TabIndex = 23
        Me.LabelAgeParents1.Text = "Age"
        '
        'LabelProfParents1
        '
        Me.LabelProfParents1.BackColor = System.Drawing.Color.LightYellow
        Me.LabelProfParents1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelProfParents1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelProfParents1.Location = New System.Drawing.Point(8, 290)
        Me.LabelProfParents1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelProfParents1.Name = "LabelProfParents1"
        Me.LabelProfParents1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelProfParents1.Size = New System.Drawing.Size(80, 21)
        Me.LabelProfParents1.TabIndex = 26
        Me.LabelProfParents1.Text = "Profession"
        '
        'LabelDateDecesParentsVeuv1
        '
        Me.LabelDateDecesParentsVeuv1.BackColor = System.Drawing.Color.LightYellow
        Me.LabelDateDecesParentsVeuv1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelDateDecesParentsVeuv1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelDateDecesParentsVeuv1.Location = New System.Drawing.Point(8, 317)
        Me.LabelDateDecesParentsVeuv1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelDateDecesParentsVeuv1.Name = "LabelDateDecesParentsVeuv1"
        Me.LabelDateDecesParentsVeuv1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelDateDecesParentsVeuv1.Size = New System.Drawing.Size(84, 21)
        Me.LabelDateDecesParentsVeuv1.TabIndex = 28
        Me.LabelDateDecesParentsVeuv1.Text = "Date décès"
        '
        'LabelLieuDecesParentsVeuv1
        '
        Me.LabelLieuDecesParentsVeuv1.BackColor = System.Drawing.Color.LightYellow
        Me.LabelLieuDecesParentsVeuv1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelLieuDecesParentsVeuv1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelLieuDecesParentsVeuv1.Location = New System.Drawing.Point(8, 344)
        Me.LabelLieuDecesParentsVeuv1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelLieuDecesParentsVeuv1.Name = "LabelLieuDecesParentsVeuv1"
        Me.LabelLieuDecesParentsVeuv1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelLieuDecesParentsVeuv1.Size = New System.Drawing.Size(84, 21)
        Me.LabelLieuDecesParentsVeuv1.TabIndex = 30
        Me.LabelLieuDecesParentsVeuv1.Text = "Lieu décès"
        '
        'LabelNotesParents1
        '
        Me.LabelNotesParents1.BackColor = System.Drawing.Color.LightYellow
        Me.LabelNotesParents1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelNotesParents1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelNotesParents1.Location = New System.Drawing.Point(8, 371)
        Me.LabelNotesParents1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelNotesParents1.Name = "LabelNotesParents1"
        Me.LabelNotesParents1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelNotesParents1.Size = New System.Drawing.Size(80, 21)
        Me.LabelNotesParents1.TabIndex = 32
        Me.LabelNotesParents1.Text = "Notes"
        '
        'NomPere1
        '
        Me.NomPere1.BackColor = System.Drawing.SystemColors.Window
        Me.NomPere1.Cursor = System.Windows.Forms.Cursors.Default
        Me.NomPere1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomPere1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NomPere1.IntegralHeight = False
        Me.NomPere1.Location = New System.Drawing.Point(100, 206)
        Me.NomPere1.Margin = New System.Windows.Forms.Padding(4)
        Me.NomPere1.MaxDropDownItems = 12
        Me.NomPere1.Name = "NomPere1"
        Me.NomPere1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NomPere1.Size = New System.Drawing.Size(160, 28)
        Me.NomPere1.Sorted = True
        Me.NomPere1.TabIndex = 20
        '
        'PrenPere1
        '
        Me.PrenPere1.BackColor = System.Drawing.SystemColors.Window
        Me.PrenPere1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrenPere1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrenPere1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PrenPere1.IntegralHeight = False
        Me.PrenPere1.Location = New System.Drawing.Point(100, 233)
        Me.PrenPere1.Margin = New System.Windows.Forms.Padding(4)
        Me.PrenPere1.MaxDropDownItems = 12
        Me.PrenPere1.Name = "PrenPere1"
        Me.PrenPere1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrenPere1.Size = New System.Drawing.Size(160, 28)
        Me.PrenPere1.Sorted = True
        Me.PrenPere1.TabIndex = 22
        '
        'AgePere1
        '
        Me.AgePere1.BackColor = System.Drawing.SystemColors.Window
        Me.AgePere1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AgePere1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AgePere1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AgePere1.Location = New System.Drawing.Point(100, 260)
        Me.AgePere1.Margin = New System.Windows.Forms.Padding(4)
        Me.AgePere1.MaxLength = 20
        Me.AgePere1.Name = "AgePere1"
        Me.AgePere1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AgePere1.Size = New System.Drawing.Size(84, 26)
        Me.AgePere1.TabIndex = 24
        '
        'ProfPere1
        '
        Me.ProfPere1.BackColor = System.Drawing.SystemColors.Window
        Me.ProfPere1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProfPere1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ProfPere1.IntegralHeight = False
        Me.ProfPere1.Location = New System.Drawing.Point(100, 286)
        Me.ProfPere1.Margin = New System.Windows.Forms.Padding(4)
        Me.ProfPere1.MaxDropDownItems = 12
        Me.ProfPere1.Name = "ProfPere1"
        Me.ProfPere1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProfPere1.Size = New System.Drawing.Size(160, 28)
        Me.ProfPere1.Sorted = True
        Me.ProfPere1.TabIndex = 27
        '
        'CheckPereDecede1
        '
        Me.CheckPereDecede1.AutoSize = True
        Me.CheckPereDecede1.Location = New System.Drawing.Point(205, 262)
        Me.CheckPereDecede1.Name = "CheckPereDecede1"
        Me.CheckPereDecede1.Size = New System.Drawing.Size(41, 24)
        Me.CheckPereDecede1.TabIndex = 25
        Me.CheckPereDecede1.Text = "†"
        Me.CheckPereDecede1.UseVisualStyleBackColor = True
        '
        'DateDecesPere1
        '
        Me.DateDecesPere1.BackColor = System.Drawing.SystemColors.Window
        Me.DateDecesPere1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DateDecesPere1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DateDecesPere1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DateDecesPere1.Location = New System.Drawing.Point(100, 314)
        Me.DateDecesPere1.Margin = New System.Windows.Forms.Padding(4)
        Me.DateDecesPere1.MaxLength = 10
        Me.DateDecesPere1.Name = "DateDecesPere1"
        Me.DateDecesPere1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DateDecesPere1.Size = New System.Drawing.Size(84, 26)
        Me.DateDecesPere1.TabIndex = 29
        '
        'LieuDecesPere1
        '
        Me.LieuDecesPere1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.LieuDecesPere1.BackColor = System.Drawing.SystemColors.Window
        Me.LieuDecesPere1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LieuDecesPere1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LieuDecesPere1.IntegralHeight = False
        Me.LieuDecesPere1.Location = New System.Drawing.Point(100, 340)
        Me.LieuDecesPere1.Margin = New System.Windows.Forms.Padding(4)
        Me.LieuDecesPere1.MaxDropDownItems = 12
        Me.LieuDecesPere1.Name = "LieuDecesPere1"
        Me.LieuDecesPere1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LieuDecesPere1.Size = New System.Drawing.Size(160, 28)
        Me.LieuDecesPere1.TabIndex = 31
        '
        'NotePere1
        '
        Me.NotePere1.AcceptsReturn = True
        Me.NotePere1.BackColor = System.Drawing.SystemColors.Window
        Me.NotePere1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NotePere1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NotePere1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NotePere1.Location = New System.Drawing.Point(100, 368)
        Me.NotePere1.Margin = New System.Windows.Forms.Padding(4)
        Me.NotePere1.MaxLength = 0
        Me.NotePere1.Multiline = True
        Me.NotePere1.Name = "NotePere1"
        Me.NotePere1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NotePere1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.NotePere1.Size = New System.Drawing.Size(160, 38)
        Me.NotePere1.TabIndex = 33
        '
        'NomMere1
        '
        Me.NomMere1.BackColor = System.Drawing.SystemColors.Window
        Me.NomMere1.Cursor = System.Windows.Forms.Cursors.Default
        Me.NomMere1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomMere1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NomMere1.IntegralHeight = False
        Me.NomMere1.Location = New System.Drawing.Point(268, 206)
        Me.NomMere1.Margin = New System.Windows.Forms.Padding(4)
        Me.NomMere1.MaxDropDownItems = 12
        Me.NomMere1.Name = "NomMere1"
        Me.NomMere1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NomMere1.Size = New System.Drawing.Size(160, 28)
        Me.NomMere1.Sorted = True
        Me.NomMere1.TabIndex = 35
        '
        'PrenMere1
        '
        Me.PrenMere1.BackColor = System.Drawing.SystemColors.Window
        Me.PrenMere1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrenMere1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrenMere1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PrenMere1.IntegralHeight = False
        Me.PrenMere1.Location = New System.Drawing.Point(268, 233)
        Me.PrenMere1.Margin = New System.Windows.Forms.Padding(4)
        Me.PrenMere1.MaxDropDownItems = 12
        Me.PrenMere1.Name = "PrenMere1"
        Me.PrenMere1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrenMere1.Size = New System.Drawing.Size(160, 28)
        Me.PrenMere1.Sorted = True
        Me.PrenMere1.TabIndex = 36
        '
        'AgeMere1
        '
        Me.AgeMere1.BackColor = System.Drawing.SystemColors.Window
        Me.AgeMere1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AgeMere1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AgeMere1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AgeMere1.Location = New System.Drawing.Point(268, 260)
        Me.AgeMere1.Margin = New System.Windows.Forms.Padding(4)
        Me.AgeMere1.MaxLength = 20
        Me.AgeMere1.Name = "AgeMere1"
        Me.AgeMere1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AgeMere1.Size = New System.Drawing.Size(84, 26)
        Me.AgeMere1.TabIndex = 37
        '
        'ProfMere1
        '
        Me.ProfMere1.BackColor = System.Drawing.SystemColors.Window
        Me.ProfMere1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProfMere1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ProfMere1.IntegralHeight = False
        Me.ProfMere1.Location = New System.Drawing.Point(268, 286)
        Me.ProfMere1.Margin = New System.Windows.Forms.Padding(4)
        Me.ProfMere1.MaxDropDownItems = 12
        Me.ProfMere1.Name = "ProfMere1"
        Me.ProfMere1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProfMere1.Size = New System.Drawing.Size(160, 28)
        Me.ProfMere1.Sorted = True
        Me.ProfMere1.TabIndex = 39
        '
        'CheckMereDecede1
        '
        Me.CheckMereDecede1.AutoSize = True
        Me.CheckMereDecede1.Location = New System.Drawing.Point(370, 261)
        Me.CheckMereDecede1.Name = "CheckMereDecede1"
        Me.CheckMereDecede1.Size = New System.Drawing.Size(41, 24)
        Me.CheckMereDecede1.TabIndex = 38
        Me.CheckMereDecede1.Text = "†"
        Me.CheckMereDecede1.UseVisualStyleBackColor = True
        '
        'DateDecesMere1
        '
        Me.DateDecesMere1.BackColor = System.Drawing.SystemColors.Window
        Me.DateDecesMere1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DateDecesMere1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DateDecesMere1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DateDecesMere1.Location = New System.Drawing.Point(268, 314)
        Me.DateDecesMere1.Margin = New System.Windows.Forms.Padding(4)
        Me.DateDecesMere1.MaxLength = 10
        Me.DateDecesMere1.Name = "DateDecesMere1"
        Me.DateDecesMere1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DateDecesMere1.Size = New System.Drawing.Size(84, 26)
        Me.DateDecesMere1.TabIndex = 40
        '
        'LieuDecesMere1
        '
        Me.LieuDecesMere1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.LieuDecesMere1.BackColor = System.Drawing.SystemColors.Window
        Me.LieuDecesMere1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LieuDecesMere1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LieuDecesMere1.IntegralHeight = False
        Me.LieuDecesMere1.Location = New System.Drawing.Point(268, 340)
        Me.LieuDecesMere1.Margin = New System.Windows.Forms.Padding(4)
        Me.LieuDecesMere1.MaxDropDownItems = 12
        Me.LieuDecesMere1.Name = "LieuDecesMere1"
        Me.LieuDecesMere1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LieuDecesMere1.Size = New System.Drawing.Size(160, 28)
        Me.LieuDecesMere1.TabIndex = 41
        '
        'NoteMere1
        '
        Me.NoteMere1.AcceptsReturn = True
        Me.NoteMere1.BackColor = System.Drawing.SystemColors.Window
        Me.NoteMere1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NoteMere1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NoteMere1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NoteMere1.Location = New System.Drawing.Point(268, 368)
        Me.NoteMere1.Margin = New System.Windows.Forms.Padding(4)
        Me.NoteMere1.MaxLength = 0
        Me.NoteMere1.Multiline = True
        Me.NoteMere1.Name = "NoteMere1"
        Me.NoteMere1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NoteMere1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.NoteMere1.Size = New System.Drawing.Size(160, 38)
        Me.NoteMere1.TabIndex = 42
        '
        'NomVeuv1
        '
        Me.NomVeuv1.BackColor = System.Drawing.SystemColors.Window
        Me.NomVeuv1.Cursor = System.Windows.Forms.Cursors.Default
        Me.NomVeuv1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomVeuv1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NomVeuv1.IntegralHeight = False
        Me.NomVeuv1.Location = New System.Drawing.Point(436, 206)
        Me.NomVeuv1.Margin = New System.Windows.Forms.Padding(4)
        Me.NomVeuv1.MaxDropDownItems = 12
        Me.NomVeuv1.Name = "NomVeuv1"
        Me.NomVeuv1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NomVeuv1.Size = New System.Drawing.Size(160, 28)
        Me.NomVeuv1.Sorted = True
        Me.NomVeuv1.TabIndex = 44
        '
        'PrenVeuv1
        '
        Me.PrenVeuv1.BackColor = System.Drawing.SystemColors.Window
        Me.PrenVeuv1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrenVeuv1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrenVeuv1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PrenVeuv1.IntegralHeight = False
        Me.PrenVeuv1.Location = New System.Drawing.Point(436, 233)
        Me.PrenVeuv1.Margin = New System.Windows.Forms.Padding(4)
        Me.PrenVeuv1.MaxDropDownItems = 12
        Me.PrenVeuv1.Name = "PrenVeuv1"
        Me.PrenVeuv1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrenVeuv1.Size = New System.Drawing.Size(160, 28)
        Me.PrenVeuv1.Sorted = True
        Me.PrenVeuv1.TabIndex = 45
        '
        'ProfVeuv1
        '
        Me.ProfVeuv1.BackColor = System.Drawing.SystemColors.Window
        Me.ProfVeuv1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProfVeuv1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ProfVeuv1.IntegralHeight = False
        Me.ProfVeuv1.Location = New System.Drawing.Point(436, 286)
        Me.ProfVeuv1.Margin = New System.Windows.Forms.Padding(4)
        Me.ProfVeuv1.MaxDropDownItems = 12
        Me.ProfVeuv1.Name = "ProfVeuv1"
        Me.ProfVeuv1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProfVeuv1.Size = New System.Drawing.Size(160, 28)
        Me.ProfVeuv1.Sorted = True
        Me.ProfVeuv1.TabIndex = 46
        '
        'DateDecesVeuv1
        '
        Me.DateDecesVeuv1.BackColor = System.Drawing.SystemColors.Window
        Me.DateDecesVeuv1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DateDecesVeuv1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DateDecesVeuv1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DateDecesVeuv1.Location = New System.Drawing.Point(436, 314)
        Me.DateDecesVeuv1.Margin = New System.Windows.Forms.Padding(4)
        Me.DateDecesVeuv1.MaxLength = 10
        Me.DateDecesVeuv1.Name = "DateDecesVeuv1"
        Me.DateDecesVeuv1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DateDecesVeuv1.Size = New System.Drawing.Size(84, 26)
        Me.DateDecesVeuv1.TabIndex = 47
        '
        'LieuDecesVeuv1
        '
        Me.LieuDecesVeuv1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.LieuDecesVeuv1.BackColor = System.Drawing.SystemColors.Window
        Me.LieuDecesVeuv1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LieuDecesVeuv1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LieuDecesVeuv1.IntegralHeight = False
        Me.LieuDecesVeuv1.Location = New System.Drawing.Point(436, 340)
        Me.LieuDecesVeuv1.Margin = New System.Windows.Forms.Padding(4)
        Me.LieuDecesVeuv1.MaxDropDownItems = 12
        Me.LieuDecesVeuv1.Name = "LieuDecesVeuv1"
        Me.LieuDecesVeuv1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LieuDecesVeuv1.Size = New System.Drawing.Size(160, 28)
        Me.LieuDecesVeuv1.TabIndex = 48
        '
        'NoteVeuv1
        '
        Me.NoteVeuv1.AcceptsReturn = True
        Me.NoteVeuv1.BackColor = System.Drawing.SystemColors.Window
        Me.NoteVeuv1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NoteVeuv1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NoteVeuv1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NoteVeuv1.Location = New System.Drawing.Point(436, 368)
        Me.NoteVeuv1.Margin = New System.Windows.Forms.Padding(4)
        Me.NoteVeuv1.MaxLength = 0
        Me.NoteVeuv1.Multiline = True
        Me.NoteVeuv1.Name = "NoteVeuv1"
        Me.NoteVeuv1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NoteVeuv1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.NoteVeuv1.Size = New System.Drawing.Size(160, 38)
        Me.NoteVeuv1.TabIndex = 49
        '
        'CadrePers2
        '
        Me.CadrePers2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CadrePers2.Controls.Add(Me.LieuDecesVeuv2)
        Me.CadrePers2.Controls.Add(Me.LieuDecesMere2)
        Me.CadrePers2.Controls.Add(Me.LieuDecesPere2)
        Me.CadrePers2.Controls.Add(Me.LabelLieuDecesParentsVeuv2)
        Me.CadrePers2.Controls.Add(Me.DateDecesMere2)
        Me.CadrePers2.Controls.Add(Me.DateDecesPere2)
        Me.CadrePers2.Controls.Add(Me.LabelSexe2)
        Me.CadrePers2.Controls.Add(Me.Sexe2)
        Me.CadrePers2.Controls.Add(Me.LabelDateDecesParentsVeuv2)
        Me.CadrePers2.Controls.Add(Me.NotePere2)
        Me.CadrePers2.Controls.Add(Me.DateDecesVeuv2)
        Me.CadrePers2.Controls.Add(Me.ProfVeuv2)
        Me.CadrePers2.Controls.Add(Me.NomVeuv2)
        Me.CadrePers2.Controls.Add(Me.PrenVeuv2)
        Me.CadrePers2.Controls.Add(Me.AgeMere2)
        Me.CadrePers2.Controls.Add(Me.ProfMere2)
        Me.CadrePers2.Controls.Add(Me.LabelAgeParents2)
        Me.CadrePers2.Controls.Add(Me.AgePere2)
        Me.CadrePers2.Controls.Add(Me.ProfPere2)
        Me.CadrePers2.Controls.Add(Me.LabelProfParents2)
        Me.CadrePers2.Controls.Add(Me.NomPere2)
        Me.CadrePers2.Controls.Add(Me.LabelMere2)
        Me.CadrePers2.Controls.Add(Me.Age2)
        Me.CadrePers2.Controls.Add(Me.CheckMereDecede2)
        Me.CadrePers2.Controls.Add(Me.LabelPers2Nom)
        Me.CadrePers2.Controls.Add(Me.CheckPereDecede2)
        Me.CadrePers2.Controls.Add(Me.CheckDecede2)
        Me.CadrePers2.Controls.Add(Me.Nom2)
        Me.CadrePers2.Controls.Add(Me.LabelPers2Prenoms)
        Me.CadrePers2.Controls.Add(Me.Prenoms2)
        Me.CadrePers2.Controls.Add(Me.LabelPers2Age)
        Me.CadrePers2.Controls.Add(Me.LabelAgeCalc2)
        Me.CadrePers2.Controls.Add(Me.LabelPers2Prof)
        Me.CadrePers2.Controls.Add(Me.Prof2)
        Me.CadrePers2.Controls.Add(Me.LabelNotesParents2)
        Me.CadrePers2.Controls.Add(Me.LabelPers2Note)
        Me.CadrePers2.Controls.Add(Me.NoteMere2)
        Me.CadrePers2.Controls.Add(Me.Note2)
        Me.CadrePers2.Controls.Add(Me.LabelDateNaisRepu2)
        Me.CadrePers2.Controls.Add(Me.LabelPers2DatNai)
        Me.CadrePers2.Controls.Add(Me.DateNais2)
        Me.CadrePers2.Controls.Add(Me.LabelPers2LieuOri)
        Me.CadrePers2.Controls.Add(Me.LieuOri2)
        Me.CadrePers2.Controls.Add(Me.LabelVeuv2)
        Me.CadrePers2.Controls.Add(Me.NoteVeuv2)
        Me.CadrePers2.Controls.Add(Me.LabelPere2)
        Me.CadrePers2.Controls.Add(Me.PrenPere2)
        Me.CadrePers2.Controls.Add(Me.LabelNomParents2)
        Me.CadrePers2.Controls.Add(Me.NomMere2)
        Me.CadrePers2.Controls.Add(Me.LabelPrenParents2)
        Me.CadrePers2.Controls.Add(Me.PrenMere2)
        Me.CadrePers2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CadrePers2.Location = New System.Drawing.Point(616, 121)
        Me.CadrePers2.Margin = New System.Windows.Forms.Padding(4)
        Me.CadrePers2.Name = "CadrePers2"
        Me.CadrePers2.Padding = New System.Windows.Forms.Padding(4)
        Me.CadrePers2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CadrePers2.Size = New System.Drawing.Size(604, 414)
        Me.CadrePers2.TabIndex = 3
        Me.CadrePers2.TabStop = False
        Me.CadrePers2.Text = "Personne 2"
        Me.CadrePers2.Visible = False
        '
        'LieuDecesVeuv2
        '
        Me.LieuDecesVeuv2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.LieuDecesVeuv2.BackColor = System.Drawing.SystemColors.Window
        Me.LieuDecesVeuv2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LieuDecesVeuv2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LieuDecesVeuv2.IntegralHeight = False
        Me.LieuDecesVeuv2.Location = New System.Drawing.Point(436, 340)
        Me.LieuDecesVeuv2.Margin = New System.Windows.Forms.Padding(4)
        Me.LieuDecesVeuv2.MaxDropDownItems = 12
        Me.LieuDecesVeuv2.Name = "LieuDecesVeuv2"
        Me.LieuDecesVeuv2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LieuDecesVeuv2.Size = New System.Drawing.Size(160, 28)
        Me.LieuDecesVeuv2.TabIndex = 49
        '
        'LieuDecesMere2
        '
        Me.LieuDecesMere2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.LieuDecesMere2.BackColor = System.Drawing.SystemColors.Window
        Me.LieuDecesMere2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LieuDecesMere2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LieuDecesMere2.IntegralHeight = False
        Me.LieuDecesMere2.Location = New System.Drawing.Point(268, 340)
        Me.LieuDecesMere2.Margin = New System.Windows.Forms.Padding(4)
        Me.LieuDecesMere2.MaxDropDownItems = 12
        Me.LieuDecesMere2.Name = "LieuDecesMere2"
        Me.LieuDecesMere2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LieuDecesMere2.Size = New System.Drawing.Size(160, 28)
        Me.LieuDecesMere2.TabIndex = 42
        '
        'LieuDecesPere2
        '
        Me.LieuDecesPere2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.LieuDecesPere2.BackColor = System.Drawing.SystemColors.Window
        Me.LieuDecesPere2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LieuDecesPere2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LieuDecesPere2.IntegralHeight = False
        Me.LieuDecesPere2.Location = New System.Drawing.Point(100, 340)
        Me.LieuDecesPere2.Margin = New System.Windows.Forms.Padding(4)
        Me.LieuDecesPere2.MaxDropDownItems = 12
        Me.LieuDecesPere2.Name = "LieuDecesPere2"
        Me.LieuDecesPere2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LieuDecesPere2.Size = New System.Drawing.Size(160, 28)
        Me.LieuDecesPere2.TabIndex = 32
        '
        'LabelLieuDecesParentsVeuv2
        '
        Me.LabelLieuDecesParentsVeuv2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.LabelLieuDecesParentsVeuv2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelLieuDecesParentsVeuv2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelLieuDecesParentsVeuv2.Location = New System.Drawing.Point(8, 344)
        Me.LabelLieuDecesParentsVeuv2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelLieuDecesParentsVeuv2.Name = "LabelLieuDecesParentsVeuv2"
        Me.LabelLieuDecesParentsVeuv2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelLieuDecesParentsVeuv2.Size = New System.Drawing.Size(80, 21)
        Me.LabelLieuDecesParentsVeuv2.TabIndex = 31
        Me.LabelLieuDecesParentsVeuv2.Text = "Lieu décès"
        '
        'DateDecesMere2
        '
        Me.DateDecesMere2.BackColor = System.Drawing.SystemColors.Window
        Me.DateDecesMere2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DateDecesMere2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DateDecesMere2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DateDecesMere2.Location = New System.Drawing.Point(268, 314)
        Me.DateDecesMere2.Margin = New System.Windows.Forms.Padding(4)
        Me.DateDecesMere2.MaxLength = 10
        Me.DateDecesMere2.Name = "DateDecesMere2"
        Me.DateDecesMere2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DateDecesMere2.Size = New System.Drawing.Size(84, 26)
        Me.DateDecesMere2.TabIndex = 41
        '
        'DateDecesPere2
        '
        Me.DateDecesPere2.BackColor = System.Drawing.SystemColors.Window
        Me.DateDecesPere2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DateDecesPere2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DateDecesPere2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DateDecesPere2.Location = New System.Drawing.Point(100, 314)
        Me.DateDecesPere2.Margin = New System.Windows.Forms.Padding(4)
        Me.DateDecesPere2.MaxLength = 10
        Me.DateDecesPere2.Name = "DateDecesPere2"
        Me.DateDecesPere2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DateDecesPere2.Size = New System.Drawing.Size(84, 26)
        Me.DateDecesPere2.TabIndex = 30
        '
        'LabelSexe2
        '
        Me.LabelSexe2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelSexe2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelSexe2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelSexe2.Location = New System.Drawing.Point(468, 47)
        Me.LabelSexe2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelSexe2.Name = "LabelSexe2"
        Me.LabelSexe2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelSexe2.Size = New System.Drawing.Size(88, 21)
        Me.LabelSexe2.TabIndex = 8
        Me.LabelSexe2.Text = "Sexe (M/F)"
        '
        'Sexe2
        '
        Me.Sexe2.BackColor = System.Drawing.SystemColors.Window
        Me.Sexe2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sexe2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Sexe2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sexe2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sexe2.Location = New System.Drawing.Point(564, 44)
        Me.Sexe2.Margin = New System.Windows.Forms.Padding(4)
        Me.Sexe2.MaxLength = 1
        Me.Sexe2.Name = "Sexe2"
        Me.Sexe2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sexe2.Size = New System.Drawing.Size(31, 26)
        Me.Sexe2.TabIndex = 9
        '
        'LabelDateDecesParentsVeuv2
        '
        Me.LabelDateDecesParentsVeuv2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.LabelDateDecesParentsVeuv2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelDateDecesParentsVeuv2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelDateDecesParentsVeuv2.Location = New System.Drawing.Point(8, 317)
        Me.LabelDateDecesParentsVeuv2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelDateDecesParentsVeuv2.Name = "LabelDateDecesParentsVeuv2"
        Me.LabelDateDecesParentsVeuv2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelDateDecesParentsVeuv2.Size = New System.Drawing.Size(80, 21)
        Me.LabelDateDecesParentsVeuv2.TabIndex = 29
        Me.LabelDateDecesParentsVeuv2.Text = "Date décès"
        '
        'NotePere2
        '
        Me.NotePere2.AcceptsReturn = True
        Me.NotePere2.BackColor = System.Drawing.SystemColors.Window
        Me.NotePere2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NotePere2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NotePere2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NotePere2.Location = New System.Drawing.Point(100, 368)
        Me.NotePere2.Margin = New System.Windows.Forms.Padding(4)
        Me.NotePere2.MaxLength = 0
        Me.NotePere2.Multiline = True
        Me.NotePere2.Name = "NotePere2"
        Me.NotePere2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NotePere2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.NotePere2.Size = New System.Drawing.Size(160, 38)
        Me.NotePere2.TabIndex = 34
        '
        'DateDecesVeuv2
        '
        Me.DateDecesVeuv2.BackColor = System.Drawing.SystemColors.Window
        Me.DateDecesVeuv2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DateDecesVeuv2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DateDecesVeuv2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DateDecesVeuv2.Location = New System.Drawing.Point(436, 314)
        Me.DateDecesVeuv2.Margin = New System.Windows.Forms.Padding(4)
        Me.DateDecesVeuv2.MaxLength = 10
        Me.DateDecesVeuv2.Name = "DateDecesVeuv2"
        Me.DateDecesVeuv2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DateDecesVeuv2.Size = New System.Drawing.Size(84, 26)
        Me.DateDecesVeuv2.TabIndex = 48
        '
        'ProfVeuv2
        '
        Me.ProfVeuv2.BackColor = System.Drawing.SystemColors.Window
        Me.ProfVeuv2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProfVeuv2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ProfVeuv2.IntegralHeight = False
        Me.ProfVeuv2.Location = New System.Drawing.Point(436, 287)
        Me.ProfVeuv2.Margin = New System.Windows.Forms.Padding(4)
        Me.ProfVeuv2.MaxDropDownItems = 12
        Me.ProfVeuv2.Name = "ProfVeuv2"
        Me.ProfVeuv2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProfVeuv2.Size = New System.Drawing.Size(160, 28)
        Me.ProfVeuv2.Sorted = True
        Me.ProfVeuv2.TabIndex = 47
        '
        'NomVeuv2
        '
        Me.NomVeuv2.BackColor = System.Drawing.SystemColors.Window
        Me.NomVeuv2.Cursor = System.Windows.Forms.Cursors.Default
        Me.NomVeuv2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomVeuv2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NomVeuv2.IntegralHeight = False
        Me.NomVeuv2.Location = New System.Drawing.Point(436, 206)
        Me.NomVeuv2.Margin = New System.Windows.Forms.Padding(4)
        Me.NomVeuv2.MaxDropDownItems = 12
        Me.NomVeuv2.Name = "NomVeuv2"
        Me.NomVeuv2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NomVeuv2.Size = New System.Drawing.Size(160, 28)
        Me.NomVeuv2.Sorted = True
        Me.NomVeuv2.TabIndex = 45
        '
        'PrenVeuv2
        '
        Me.PrenVeuv2.BackColor = System.Drawing.SystemColors.Window
        Me.PrenVeuv2.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrenVeuv2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrenVeuv2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PrenVeuv2.IntegralHeight = False
        Me.PrenVeuv2.Location = New System.Drawing.Point(436, 233)
        Me.PrenVeuv2.Margin = New System.Windows.Forms.Padding(4)
        Me.PrenVeuv2.MaxDropDownItems = 12
        Me.PrenVeuv2.Name = "PrenVeuv2"
        Me.PrenVeuv2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrenVeuv2.Size = New System.Drawing.Size(160, 28)
        Me.PrenVeuv2.Sorted = True
        Me.PrenVeuv2.TabIndex = 46
        '
        'AgeMere2
        '
        Me.AgeMere2.BackColor = System.Drawing.SystemColors.Window
        Me.AgeMere2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AgeMere2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AgeMere2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AgeMere2.Location = New System.Drawing.Point(268, 260)
        Me.AgeMere2.Margin = New System.Windows.Forms.Padding(4)
        Me.AgeMere2.MaxLength = 20
        Me.AgeMere2.Name = "AgeMere2"
        Me.AgeMere2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AgeMere2.Size = New System.Drawing.Size(84, 26)
        Me.AgeMere2.TabIndex = 38
        '
        'ProfMere2
        '
        Me.ProfMere2.BackColor = System.Drawing.SystemColors.Window
        Me.ProfMere2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProfMere2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ProfMere2.IntegralHeight = False
        Me.ProfMere2.Location = New System.Drawing.Point(268, 287)
        Me.ProfMere2.Margin = New System.Windows.Forms.Padding(4)
        Me.ProfMere2.MaxDropDownItems = 12
        Me.ProfMere2.Name = "ProfMere2"
        Me.ProfMere2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProfMere2.Size = New System.Drawing.Size(160, 28)
        Me.ProfMere2.Sorted = True
        Me.ProfMere2.TabIndex = 40
        '
        'LabelAgeParents2
        '
        Me.LabelAgeParents2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.LabelAgeParents2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelAgeParents2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelAgeParents2.Location = New System.Drawing.Point(8, 263)
        Me.LabelAgeParents2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelAgeParents2.Name = "LabelAgeParents2"
        Me.LabelAgeParents2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelAgeParents2.Size = New System.Drawing.Size(80, 21)
        Me.LabelAgeParents2.TabIndex = 24
        Me.LabelAgeParents2.Text = "Age"
        '
        'AgePere2
        '
        Me.AgePere2.BackColor = System.Drawing.SystemColors.Window
        Me.AgePere2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AgePere2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AgePere2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AgePere2.Location = New System.Drawing.Point(100, 260)
        Me.AgePere2.Margin = New System.Windows.Forms.Padding(4)
        Me.AgePere2.MaxLength = 20
        Me.AgePere2.Name = "AgePere2"
        Me.AgePere2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AgePere2.Size = New System.Drawing.Size(84, 26)
        Me.AgePere2.TabIndex = 25
        '
        'ProfPere2
        '
        Me.ProfPere2.BackColor = System.Drawing.SystemColors.Window
        Me.ProfPere2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProfPere2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ProfPere2.IntegralHeight = False
        Me.ProfPere2.Location = New System.Drawing.Point(100, 287)
        Me.ProfPere2.Margin = New System.Windows.Forms.Padding(4)
        Me.ProfPere2.MaxDropDownItems = 12
        Me.ProfPere2.Name = "ProfPere2"
        Me.ProfPere2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProfPere2.Size = New System.Drawing.Size(160, 28)
        Me.ProfPere2.Sorted = True
        Me.ProfPere2.TabIndex = 28
        '
        'LabelProfParents2
        '
        Me.LabelProfParents2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.LabelProfParents2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelProfParents2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelProfParents2.Location = New System.Drawing.Point(8, 290)
        Me.LabelProfParents2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelProfParents2.Name = "LabelProfParents2"
        Me.LabelProfParents2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelProfParents2.Size = New System.Drawing.Size(80, 21)
        Me.LabelProfParents2.TabIndex = 27
        Me.LabelProfParents2.Text = "Profession"
        '
        'NomPere2
        '
        Me.NomPere2.BackColor = System.Drawing.SystemColors.Window
        Me.NomPere2.Cursor = System.Windows.Forms.Cursors.Default
        Me.NomPere2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomPere2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NomPere2.IntegralHeight = False
        Me.NomPere2.Location = New System.Drawing.Point(100, 206)
        Me.NomPere2.Margin = New System.Windows.Forms.Padding(4)
        Me.NomPere2.MaxDropDownItems = 12
        Me.NomPere2.Name = "NomPere2"
        Me.NomPere2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NomPere2.Size = New System.Drawing.Size(160, 28)
        Me.NomPere2.Sorted = True
        Me.NomPere2.TabIndex = 21
        '
        'LabelMere2
        '
        Me.LabelMere2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.LabelMere2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMere2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelMere2.Location = New System.Drawing.Point(290, 185)
        Me.LabelMere2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelMere2.Name = "LabelMere2"
        Me.LabelMere2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMere2.Size = New System.Drawing.Size(120, 21)
        Me.LabelMere2.TabIndex = 35
        Me.LabelMere2.Text = "Mère"
        Me.LabelMere2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Age2
        '
        Me.Age2.BackColor = System.Drawing.SystemColors.Window
        Me.Age2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Age2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Age2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Age2.Location = New System.Drawing.Point(465, 17)
        Me.Age2.Margin = New System.Windows.Forms.Padding(4)
        Me.Age2.MaxLength = 20
        Me.Age2.Name = "Age2"
        Me.Age2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Age2.Size = New System.Drawing.Size(87, 26)
        Me.Age2.TabIndex = 5
        '
        'CheckMereDecede2
        '
        Me.CheckMereDecede2.AutoSize = True
        Me.CheckMereDecede2.Location = New System.Drawing.Point(375, 262)
        Me.CheckMereDecede2.Name = "CheckMereDecede2"
        Me.CheckMereDecede2.Size = New System.Drawing.Size(41, 24)
        Me.CheckMereDecede2.TabIndex = 39
        Me.CheckMereDecede2.Text = "†"
        Me.CheckMereDecede2.UseVisualStyleBackColor = True
        '
        'LabelPers2Nom
        '
        Me.LabelPers2Nom.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelPers2Nom.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelPers2Nom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelPers2Nom.Location = New System.Drawing.Point(8, 20)
        Me.LabelPers2Nom.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelPers2Nom.Name = "LabelPers2Nom"
        Me.LabelPers2Nom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelPers2Nom.Size = New System.Drawing.Size(97, 21)
        Me.LabelPers2Nom.TabIndex = 0
        Me.LabelPers2Nom.Text = "NOM"
        '
        'CheckPereDecede2
        '
        Me.CheckPereDecede2.AutoSize = True
        Me.CheckPereDecede2.Location = New System.Drawing.Point(210, 261)
        Me.CheckPereDecede2.Name = "CheckPereDecede2"
        Me.CheckPereDecede2.Size = New System.Drawing.Size(41, 24)
        Me.CheckPereDecede2.TabIndex = 26
        Me.CheckPereDecede2.Text = "†"
        Me.CheckPereDecede2.UseVisualStyleBackColor = True
        '
        'CheckDecede2
        '
        Me.CheckDecede2.AutoSize = True
        Me.CheckDecede2.Location = New System.Drawing.Point(428, 46)
        Me.CheckDecede2.Name = "CheckDecede2"
        Me.CheckDecede2.Size = New System.Drawing.Size(41, 24)
        Me.CheckDecede2.TabIndex = 7
        Me.CheckDecede2.Text = "†"
        Me.CheckDecede2.UseVisualStyleBackColor = True
        '
        'Nom2
        '
        Me.Nom2.BackColor = System.Drawing.SystemColors.Window
        Me.Nom2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Nom2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Nom2.IntegralHeight = False
        Me.Nom2.Location = New System.Drawing.Point(157, 17)
        Me.Nom2.Margin = New System.Windows.Forms.Padding(4)
        Me.Nom2.MaxDropDownItems = 12
        Me.Nom2.Name = "Nom2"
        Me.Nom2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Nom2.Size = New System.Drawing.Size(260, 28)
        Me.Nom2.Sorted = True
        Me.Nom2.TabIndex = 1
        '
        'LabelPers2Prenoms
        '
        Me.LabelPers2Prenoms.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelPers2Prenoms.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelPers2Prenoms.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelPers2Prenoms.Location = New System.Drawing.Point(8, 47)
        Me.LabelPers2Prenoms.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelPers2Prenoms.Name = "LabelPers2Prenoms"
        Me.LabelPers2Prenoms.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelPers2Prenoms.Size = New System.Drawing.Size(97, 21)
        Me.LabelPers2Prenoms.TabIndex = 2
        Me.LabelPers2Prenoms.Text = "Prénoms"
        '
        'Prenoms2
        '
        Me.Prenoms2.BackColor = System.Drawing.SystemColors.Window
        Me.Prenoms2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Prenoms2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Prenoms2.IntegralHeight = False
        Me.Prenoms2.Location = New System.Drawing.Point(157, 44)
        Me.Prenoms2.Margin = New System.Windows.Forms.Padding(4)
        Me.Prenoms2.MaxDropDownItems = 12
        Me.Prenoms2.Name = "Prenoms2"
        Me.Prenoms2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Prenoms2.Size = New System.Drawing.Size(260, 28)
        Me.Prenoms2.Sorted = True
        Me.Prenoms2.TabIndex = 3
        '
        'LabelPers2Age
        '
        Me.LabelPers2Age.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelPers2Age.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelPers2Age.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelPers2Age.Location = New System.Drawing.Point(425, 20)
        Me.LabelPers2Age.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelPers2Age.Name = "LabelPers2Age"
        Me.LabelPers2Age.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelPers2Age.Size = New System.Drawing.Size(40, 21)
        Me.LabelPers2Age.TabIndex = 4
        Me.LabelPers2Age.Text = "Âge"
        '
        'LabelAgeCalc2
        '
        Me.LabelAgeCalc2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelAgeCalc2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelAgeCalc2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelAgeCalc2.Location = New System.Drawing.Point(553, 18)
        Me.LabelAgeCalc2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelAgeCalc2.Name = "LabelAgeCalc2"
        Me.LabelAgeCalc2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelAgeCalc2.Size = New System.Drawing.Size(44, 21)
        Me.LabelAgeCalc2.TabIndex = 6
        Me.LabelAgeCalc2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelPers2Prof
        '
        Me.LabelPers2Prof.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelPers2Prof.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelPers2Prof.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelPers2Prof.Location = New System.Drawing.Point(8, 74)
        Me.LabelPers2Prof.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelPers2Prof.Name = "LabelPers2Prof"
        Me.LabelPers2Prof.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelPers2Prof.Size = New System.Drawing.Size(97, 21)
        Me.LabelPers2Prof.TabIndex = 10
        Me.LabelPers2Prof.Text = "Profession"
        '
        'Prof2
        '
        Me.Prof2.BackColor = System.Drawing.SystemColors.Window
        Me.Prof2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Prof2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Prof2.IntegralHeight = False
        Me.Prof2.Location = New System.Drawing.Point(157, 71)
        Me.Prof2.Margin = New System.Windows.Forms.Padding(4)
        Me.Prof2.MaxDropDownItems = 12
        Me.Prof2.Name = "Prof2"
        Me.Prof2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Prof2.Size = New System.Drawing.Size(260, 28)
        Me.Prof2.Sorted = True
        Me.Prof2.TabIndex = 11
        '
        'LabelNotesParents2
        '
        Me.LabelNotesParents2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.LabelNotesParents2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelNotesParents2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelNotesParents2.Location = New System.Drawing.Point(8, 371)
        Me.LabelNotesParents2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelNotesParents2.Name = "LabelNotesParents2"
        Me.LabelNotesParents2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelNotesParents2.Size = New System.Drawing.Size(80, 21)
        Me.LabelNotesParents2.TabIndex = 33
        Me.LabelNotesParents2.Text = "Notes"
        '
        'LabelPers2Note
        '
        Me.LabelPers2Note.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelPers2Note.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelPers2Note.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelPers2Note.Location = New System.Drawing.Point(8, 101)
        Me.LabelPers2Note.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelPers2Note.Name = "LabelPers2Note"
        Me.LabelPers2Note.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelPers2Note.Size = New System.Drawing.Size(97, 21)
        Me.LabelPers2Note.TabIndex = 12
        Me.LabelPers2Note.Text = "Notes"
        '
        'NoteMere2
        '
        Me.NoteMere2.AcceptsReturn = True
        Me.NoteMere2.BackColor = System.Drawing.SystemColors.Window
        Me.NoteMere2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NoteMere2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NoteMere2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NoteMere2.Location = New System.Drawing.Point(268, 368)
        Me.NoteMere2.Margin = New System.Windows.Forms.Padding(4)
        Me.NoteMere2.MaxLength = 0
        Me.NoteMere2.Multiline = True
        Me.NoteMere2.Name = "NoteMere2"
        Me.NoteMere2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NoteMere2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.NoteMere2.Size = New System.Drawing.Size(160, 38)
        Me.NoteMere2.TabIndex = 43
        '
        'Note2
        '
        Me.Note2.AcceptsReturn = True
        Me.Note2.BackColor = System.Drawing.SystemColors.Window
        Me.Note2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Note2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Note2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Note2.Location = New System.Drawing.Point(157, 98)
        Me.Note2.Margin = New System.Windows.Forms.Padding(4)
        Me.Note2.MaxLength = 0
        Me.Note2.Multiline = True
        Me.Note2.Name = "Note2"
        Me.Note2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Note2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Note2.Size = New System.Drawing.Size(439, 54)
        Me.Note2.TabIndex = 13
        '
        'LabelDateNaisRepu2
        '
        Me.LabelDateNaisRepu2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelDateNaisRepu2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelDateNaisRepu2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelDateNaisRepu2.Location = New System.Drawing.Point(8, 178)
        Me.LabelDateNaisRepu2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelDateNaisRepu2.Name = "LabelDateNaisRepu2"
        Me.LabelDateNaisRepu2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelDateNaisRepu2.Size = New System.Drawing.Size(120, 21)
        Me.LabelDateNaisRepu2.TabIndex = 16
        '
        'LabelPers2DatNai
        '
        Me.LabelPers2DatNai.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelPers2DatNai.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelPers2DatNai.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelPers2DatNai.Location = New System.Drawing.Point(8, 158)
        Me.LabelPers2DatNai.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelPers2DatNai.Name = "LabelPers2DatNai"
        Me.LabelPers2DatNai.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelPers2DatNai.Size = New System.Drawing.Size(140, 21)
        Me.LabelPers2DatNai.TabIndex = 14
        Me.LabelPers2DatNai.Text = "Date de naissance"
        '
        'DateNais2
        '
        Me.DateNais2.BackColor = System.Drawing.SystemColors.Window
        Me.DateNais2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DateNais2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DateNais2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DateNais2.Location = New System.Drawing.Point(157, 155)
        Me.DateNais2.Margin = New System.Windows.Forms.Padding(4)
        Me.DateNais2.MaxLength = 10
        Me.DateNais2.Name = "DateNais2"
        Me.DateNais2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DateNais2.Size = New System.Drawing.Size(90, 26)
        Me.DateNais2.TabIndex = 15
        '
        'LabelPers2LieuOri
        '
        Me.LabelPers2LieuOri.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelPers2LieuOri.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelPers2LieuOri.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelPers2LieuOri.Location = New System.Drawing.Point(263, 158)
        Me.LabelPers2LieuOri.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelPers2LieuOri.Name = "LabelPers2LieuOri"
        Me.LabelPers2LieuOri.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelPers2LieuOri.Size = New System.Drawing.Size(98, 21)
        Me.LabelPers2LieuOri.TabIndex = 17
        Me.LabelPers2LieuOri.Text = "Lieu d'origine"
        '
        'LieuOri2
        '
        Me.LieuOri2.BackColor = System.Drawing.SystemColors.Window
        Me.LieuOri2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LieuOri2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LieuOri2.IntegralHeight = False
        Me.LieuOri2.Location = New System.Drawing.Point(369, 155)
        Me.LieuOri2.Margin = New System.Windows.Forms.Padding(4)
        Me.LieuOri2.MaxDropDownItems = 12
        Me.LieuOri2.Name = "LieuOri2"
        Me.LieuOri2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LieuOri2.Size = New System.Drawing.Size(226, 28)
        Me.LieuOri2.TabIndex = 18
        '
        'LabelVeuv2
        '
        Me.LabelVeuv2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.LabelVeuv2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelVeuv2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelVeuv2.Location = New System.Drawing.Point(456, 185)
        Me.LabelVeuv2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelVeuv2.Name = "LabelVeuv2"
        Me.LabelVeuv2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelVeuv2.Size = New System.Drawing.Size(120, 21)
        Me.LabelVeuv2.TabIndex = 44
        Me.LabelVeuv2.Text = "Veuvage"
        Me.LabelVeuv2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NoteVeuv2
        '
        Me.NoteVeuv2.AcceptsReturn = True
        Me.NoteVeuv2.BackColor = System.Drawing.SystemColors.Window
        Me.NoteVeuv2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NoteVeuv2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NoteVeuv2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NoteVeuv2.Location = New System.Drawing.Point(436, 368)
        Me.NoteVeuv2.Margin = New System.Windows.Forms.Padding(4)
        Me.NoteVeuv2.MaxLength = 0
        Me.NoteVeuv2.Multiline = True
        Me.NoteVeuv2.Name = "NoteVeuv2"
        Me.NoteVeuv2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NoteVeuv2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.NoteVeuv2.Size = New System.Drawing.Size(160, 38)
        Me.NoteVeuv2.TabIndex = 50
        '
        'LabelPere2
        '
        Me.LabelPere2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.LabelPere2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelPere2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelPere2.Location = New System.Drawing.Point(125, 185)
        Me.LabelPere2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelPere2.Name = "LabelPere2"
        Me.LabelPere2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelPere2.Size = New System.Drawing.Size(120, 21)
        Me.LabelPere2.TabIndex = 19
        Me.LabelPere2.Text = "Père"
        Me.LabelPere2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PrenPere2
        '
        Me.PrenPere2.BackColor = System.Drawing.SystemColors.Window
        Me.PrenPere2.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrenPere2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrenPere2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PrenPere2.IntegralHeight = False
        Me.PrenPere2.Location = New System.Drawing.Point(100, 233)
        Me.PrenPere2.Margin = New System.Windows.Forms.Padding(4)
        Me.PrenPere2.MaxDropDownItems = 12
        Me.PrenPere2.Name = "PrenPere2"
        Me.PrenPere2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrenPere2.Size = New System.Drawing.Size(160, 28)
        Me.PrenPere2.Sorted = True
        Me.PrenPere2.TabIndex = 23
        '
        'LabelNomParents2
        '
        Me.LabelNomParents2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.LabelNomParents2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelNomParents2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelNomParents2.Location = New System.Drawing.Point(8, 209)
        Me.LabelNomParents2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelNomParents2.Name = "LabelNomParents2"
        Me.LabelNomParents2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelNomParents2.Size = New System.Drawing.Size(80, 21)
        Me.LabelNomParents2.TabIndex = 20
        Me.LabelNomParents2.Text = "NOM"
        '
        'NomMere2
        '
        Me.NomMere2.BackColor = System.Drawing.SystemColors.Window
        Me.NomMere2.Cursor = System.Windows.Forms.Cursors.Default
        Me.NomMere2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomMere2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NomMere2.IntegralHeight = False
        Me.NomMere2.Location = New System.Drawing.Point(268, 206)
        Me.NomMere2.Margin = New System.Windows.Forms.Padding(4)
        Me.NomMere2.MaxDropDownItems = 12
        Me.NomMere2.Name = "NomMere2"
        Me.NomMere2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NomMere2.Size = New System.Drawing.Size(160, 28)
        Me.NomMere2.Sorted = True
        Me.NomMere2.TabIndex = 36
        '
        'LabelPrenParents2
        '
        Me.LabelPrenParents2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.LabelPrenParents2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelPrenParents2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelPrenParents2.Location = New System.Drawing.Point(8, 236)
        Me.LabelPrenParents2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelPrenParents2.Name = "LabelPrenParents2"
        Me.LabelPrenParents2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelPrenParents2.Size = New System.Drawing.Size(80, 21)
        Me.LabelPrenParents2.TabIndex = 22
        Me.LabelPrenParents2.Text = "Prénoms"
        '
        'PrenMere2
        '
        Me.PrenMere2.BackColor = System.Drawing.SystemColors.Window
        Me.PrenMere2.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrenMere2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrenMere2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PrenMere2.IntegralHeight = False
        Me.PrenMere2.Location = New System.Drawing.Point(268, 233)
        Me.PrenMere2.Margin = New System.Windows.Forms.Padding(4)
        Me.PrenMere2.MaxDropDownItems = 12
        Me.PrenMere2.Name = "PrenMere2"
        Me.PrenMere2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrenMere2.Size = New System.Drawing.Size(160, 28)
        Me.PrenMere2.Sorted = True
        Me.PrenMere2.TabIndex = 37
        '
        'CadreTem
        '
        Me.CadreTem.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CadreTem.Controls.Add(Me.LabelTemNom)
        Me.CadreTem.Controls.Add(Me.LabelTemPren)
        Me.CadreTem.Controls.Add(Me.LabelTemAge)
        Me.CadreTem.Controls.Add(Me.LabelTemProf)
        Me.CadreTem.Controls.Add(Me.LabelTemNote)
        Me.CadreTem.Controls.Add(Me.TemNom1)
        Me.CadreTem.Controls.Add(Me.TemPren1)
        Me.CadreTem.Controls.Add(Me.TemAge1)
        Me.CadreTem.Controls.Add(Me.TemProf1)
        Me.CadreTem.Controls.Add(Me.LienTem1)
        Me.CadreTem.Controls.Add(Me.TemNom2)
        Me.CadreTem.Controls.Add(Me.TemPren2)
        Me.CadreTem.Controls.Add(Me.TemAge2)
        Me.CadreTem.Controls.Add(Me.TemProf2)
        Me.CadreTem.Controls.Add(Me.LienTem2)
        Me.CadreTem.Controls.Add(Me.TemNom3)
        Me.CadreTem.Controls.Add(Me.TemPren3)
        Me.CadreTem.Controls.Add(Me.TemAge3)
        Me.CadreTem.Controls.Add(Me.TemProf3)
        Me.CadreTem.Controls.Add(Me.LienTem3)
        Me.CadreTem.Controls.Add(Me.TemNom4)
        Me.CadreTem.Controls.Add(Me.TemPren4)
        Me.CadreTem.Controls.Add(Me.TemAge4)
        Me.CadreTem.Controls.Add(Me.TemProf4)
        Me.CadreTem.Controls.Add(Me.LienTem4)
        Me.CadreTem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CadreTem.Location = New System.Drawing.Point(4, 543)
        Me.CadreTem.Margin = New System.Windows.Forms.Padding(4)
        Me.CadreTem.Name = "CadreTem"
        Me.CadreTem.Padding = New System.Windows.Forms.Padding(4)
        Me.CadreTem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CadreTem.Size = New System.Drawing.Size(1216, 156)
        Me.CadreTem.TabIndex = 4
        Me.CadreTem.TabStop = False
        Me.CadreTem.Text = "&Témoins"
        Me.CadreTem.Visible = False
        '
        'LabelTemNom
        '
        Me.LabelTemNom.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelTemNom.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelTemNom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelTemNom.Location = New System.Drawing.Point(8, 19)
        Me.LabelTemNom.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelTemNom.Name = "LabelTemNom"
        Me.LabelTemNom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelTemNom.Size = New System.Drawing.Size(76, 21)
        Me.LabelTemNom.TabIndex = 0
        Me.LabelTemNom.Text = "NOM"
        '
        'LabelTemPren
        '
        Me.LabelTemPren.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelTemPren.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelTemPren.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelTemPren.Location = New System.Drawing.Point(8, 46)
        Me.LabelTemPren.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelTemPren.Name = "LabelTemPren"
        Me.LabelTemPren.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelTemPren.Size = New System.Drawing.Size(90, 21)
        Me.LabelTemPren.TabIndex = 2
        Me.LabelTemPren.Text = "Prénoms"
        '
        'LabelTemAge
        '
        Me.LabelTemAge.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelTemAge.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelTemAge.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelTemAge.Location = New System.Drawing.Point(8, 73)
        Me.LabelTemAge.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelTemAge.Name = "LabelTemAge"
        Me.LabelTemAge.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelTemAge.Size = New System.Drawing.Size(76, 21)
        Me.LabelTemAge.TabIndex = 4
        Me.LabelTemAge.Text = "Age"
        '
        'LabelTemProf
        '
        Me.LabelTemProf.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelTemProf.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelTemProf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelTemProf.Location = New System.Drawing.Point(8, 100)
        Me.LabelTemProf.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelTemProf.Name = "LabelTemProf"
        Me.LabelTemProf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelTemProf.Size = New System.Drawing.Size(90, 21)
        Me.LabelTemProf.TabIndex = 6
        Me.LabelTemProf.Text = "Profession"
        '
        'LabelTemNote
        '
        Me.LabelTemNote.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelTemNote.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelTemNote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelTemNote.Location = New System.Drawing.Point(8, 127)
        Me.LabelTemNote.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelTemNote.Name = "LabelTemNote"
        Me.LabelTemNote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelTemNote.Size = New System.Drawing.Size(90, 21)
        Me.LabelTemNote.TabIndex = 8
        Me.LabelTemNote.Text = "Lien / notes"
        '
        'TemNom1
        '
        Me.TemNom1.BackColor = System.Drawing.SystemColors.Window
        Me.TemNom1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TemNom1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TemNom1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TemNom1.IntegralHeight = False
        Me.TemNom1.Location = New System.Drawing.Point(104, 16)
        Me.TemNom1.Margin = New System.Windows.Forms.Padding(4)
        Me.TemNom1.MaxDropDownItems = 12
        Me.TemNom1.Name = "TemNom1"
        Me.TemNom1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TemNom1.Size = New System.Drawing.Size(270, 28)
        Me.TemNom1.Sorted = True
        Me.TemNom1.TabIndex = 1
        '
        'TemPren1
        '
        Me.TemPren1.BackColor = System.Drawing.SystemColors.Window
        Me.TemPren1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TemPren1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TemPren1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TemPren1.IntegralHeight = False
        Me.TemPren1.Location = New System.Drawing.Point(104, 43)
        Me.TemPren1.Margin = New System.Windows.Forms.Padding(4)
        Me.TemPren1.MaxDropDownItems = 12
        Me.TemPren1.Name = "TemPren1"
        Me.TemPren1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TemPren1.Size = New System.Drawing.Size(270, 28)
        Me.TemPren1.Sorted = True
        Me.TemPren1.TabIndex = 3
        '
        'TemAge1
        '
        Me.TemAge1.BackColor = System.Drawing.SystemColors.Window
        Me.TemAge1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TemAge1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TemAge1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TemAge1.Location = New System.Drawing.Point(104, 70)
        Me.TemAge1.Margin = New System.Windows.Forms.Padding(4)
        Me.TemAge1.MaxLength = 12
        Me.TemAge1.Name = "TemAge1"
        Me.TemAge1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TemAge1.Size = New System.Drawing.Size(84, 26)
        Me.TemAge1.TabIndex = 5
        '
        'TemProf1
        '
        Me.TemProf1.BackColor = System.Drawing.SystemColors.Window
        Me.TemProf1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TemProf1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TemProf1.IntegralHeight = False
        Me.TemProf1.Location = New System.Drawing.Point(104, 97)
        Me.TemProf1.Margin = New System.Windows.Forms.Padding(4)
        Me.TemProf1.MaxDropDownItems = 12
        Me.TemProf1.Name = "TemProf1"
        Me.TemProf1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TemProf1.Size = New System.Drawing.Size(270, 28)
        Me.TemProf1.Sorted = True
        Me.TemProf1.TabIndex = 7
        '
        'LienTem1
        '
        Me.LienTem1.BackColor = System.Drawing.SystemColors.Window
        Me.LienTem1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LienTem1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LienTem1.IntegralHeight = False
        Me.LienTem1.Location = New System.Drawing.Point(104, 124)
        Me.LienTem1.Margin = New System.Windows.Forms.Padding(4)
        Me.LienTem1.MaxDropDownItems = 12
        Me.LienTem1.Name = "LienTem1"
        Me.LienTem1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LienTem1.Size = New System.Drawing.Size(270, 28)
        Me.LienTem1.Sorted = True
        Me.LienTem1.TabIndex = 9
        '
        'TemNom2
        '
        Me.TemNom2.BackColor = System.Drawing.SystemColors.Window
        Me.TemNom2.Cursor = System.Windows.Forms.Cursors.Default
        Me.TemNom2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TemNom2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TemNom2.IntegralHeight = False
        Me.TemNom2.Location = New System.Drawing.Point(382, 16)
        Me.TemNom2.Margin = New System.Windows.Forms.Padding(4)
        Me.TemNom2.MaxDropDownItems = 12
        Me.TemNom2.Name = "TemNom2"
        Me.TemNom2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TemNom2.Size = New System.Drawing.Size(270, 28)
        Me.TemNom2.Sorted = True
        Me.TemNom2.TabIndex = 10
        '
        'TemPren2
        '
        Me.TemPren2.BackColor = System.Drawing.SystemColors.Window
        Me.TemPren2.Cursor = System.Windows.Forms.Cursors.Default
        Me.TemPren2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TemPren2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TemPren2.IntegralHeight = False
        Me.TemPren2.Location = New System.Drawing.Point(382, 43)
        Me.TemPren2.Margin = New System.Windows.Forms.Padding(4)
        Me.TemPren2.MaxDropDownItems = 12
        Me.TemPren2.Name = "TemPren2"
        Me.TemPren2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TemPren2.Size = New System.Drawing.Size(270, 28)
        Me.TemPren2.Sorted = True
        Me.TemPren2.TabIndex = 11
        '
        'TemAge2
        '
        Me.TemAge2.BackColor = System.Drawing.SystemColors.Window
        Me.TemAge2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TemAge2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TemAge2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TemAge2.Location = New System.Drawing.Point(382, 70)
        Me.TemAge2.Margin = New System.Windows.Forms.Padding(4)
        Me.TemAge2.MaxLength = 12
        Me.TemAge2.Name = "TemAge2"
        Me.TemAge2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TemAge2.Size = New System.Drawing.Size(84, 26)
        Me.TemAge2.TabIndex = 12
        '
        'TemProf2
        '
        Me.TemProf2.BackColor = System.Drawing.SystemColors.Window
        Me.TemProf2.Cursor = System.Windows.Forms.Cursors.Default
        Me.TemProf2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TemProf2.IntegralHeight = False
        Me.TemProf2.Location = New System.Drawing.Point(382, 97)
        Me.TemProf2.Margin = New System.Windows.Forms.Padding(4)
        Me.TemProf2.MaxDropDownItems = 12
        Me.TemProf2.Name = "TemProf2"
        Me.TemProf2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TemProf2.Size = New System.Drawing.Size(270, 28)
        Me.TemProf2.Sorted = True
        Me.TemProf2.TabIndex = 13
        '
        'LienTem2
        '
        Me.LienTem2.BackColor = System.Drawing.SystemColors.Window
        Me.LienTem2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LienTem2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LienTem2.IntegralHeight = False
        Me.LienTem2.Location = New System.Drawing.Point(382, 124)
        Me.LienTem2.Margin = New System.Windows.Forms.Padding(4)
        Me.LienTem2.MaxDropDownItems = 12
        Me.LienTem2.Name = "LienTem2"
        Me.LienTem2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LienTem2.Size = New System.Drawing.Size(270, 28)
        Me.LienTem2.Sorted = True
        Me.LienTem2.TabIndex = 14
        '
        'TemNom3
        '
        Me.TemNom3.BackColor = System.Drawing.SystemColors.Window
        Me.TemNom3.Cursor = System.Windows.Forms.Cursors.Default
        Me.TemNom3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TemNom3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TemNom3.IntegralHeight = False
        Me.TemNom3.Location = New System.Drawing.Point(660, 16)
        Me.TemNom3.Margin = New System.Windows.Forms.Padding(4)
        Me.TemNom3.MaxDropDownItems = 12
        Me.TemNom3.Name = "TemNom3"
        Me.TemNom3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TemNom3.Size = New System.Drawing.Size(270, 28)
        Me.TemNom3.Sorted = True
        Me.TemNom3.TabIndex = 15
        '
        'TemPren3
        '
        Me.TemPren3.BackColor = System.Drawing.SystemColors.Window
        Me.TemPren3.Cursor = System.Windows.Forms.Cursors.Default
        Me.TemPren3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TemPren3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TemPren3.IntegralHeight = False
        Me.TemPren3.Location = New System.Drawing.Point(660, 43)
        Me.TemPren3.Margin = New System.Windows.Forms.Padding(4)
        Me.TemPren3.MaxDropDownItems = 12
        Me.TemPren3.Name = "TemPren3"
        Me.TemPren3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TemPren3.Size = New System.Drawing.Size(270, 28)
        Me.TemPren3.Sorted = True
        Me.TemPren3.TabIndex = 16
        '
        'TemAge3
        '
        Me.TemAge3.BackColor = System.Drawing.SystemColors.Window
        Me.TemAge3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TemAge3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TemAge3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TemAge3.Location = New System.Drawing.Point(660, 70)
        Me.TemAge3.Margin = New System.Windows.Forms.Padding(4)
        Me.TemAge3.MaxLength = 12
        Me.TemAge3.Name = "TemAge3"
        Me.TemAge3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TemAge3.Size = New System.Drawing.Size(84, 26)
        Me.TemAge3.TabIndex = 17
        '
        'TemProf3
        '
        Me.TemProf3.BackColor = System.Drawing.SystemColors.Window
        Me.TemProf3.Cursor = System.Windows.Forms.Cursors.Default
        Me.TemProf3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TemProf3.IntegralHeight = False
        Me.TemProf3.Location = New System.Drawing.Point(660, 97)
        Me.TemProf3.Margin = New System.Windows.Forms.Padding(4)
        Me.TemProf3.MaxDropDownItems = 12
        Me.TemProf3.Name = "TemProf3"
        Me.TemProf3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TemProf3.Size = New System.Drawing.Size(270, 28)
        Me.TemProf3.Sorted = True
        Me.TemProf3.TabIndex = 18
        '
        'LienTem3
        '
        Me.LienTem3.BackColor = System.Drawing.SystemColors.Window
        Me.LienTem3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LienTem3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LienTem3.IntegralHeight = False
        Me.LienTem3.Location = New System.Drawing.Point(660, 124)
        Me.LienTem3.Margin = New System.Windows.Forms.Padding(4)
        Me.LienTem3.MaxDropDownItems = 12
        Me.LienTem3.Name = "LienTem3"
        Me.LienTem3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LienTem3.Size = New System.Drawing.Size(270, 28)
        Me.LienTem3.Sorted = True
        Me.LienTem3.TabIndex = 19
        '
        'TemNom4
        '
        Me.TemNom4.BackColor = System.Drawing.SystemColors.Window
        Me.TemNom4.Cursor = System.Windows.Forms.Cursors.Default
        Me.TemNom4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TemNom4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TemNom4.IntegralHeight = False
        Me.TemNom4.Location = New System.Drawing.Point(938, 16)
        Me.TemNom4.Margin = New System.Windows.Forms.Padding(4)
        Me.TemNom4.MaxDropDownItems = 12
        Me.TemNom4.Name = "TemNom4"
        Me.TemNom4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TemNom4.Size = New System.Drawing.Size(270, 28)
        Me.TemNom4.Sorted = True
        Me.TemNom4.TabIndex = 20
        '
        'TemPren4
        '
        Me.TemPren4.BackColor = System.Drawing.SystemColors.Window
        Me.TemPren4.Cursor = System.Windows.Forms.Cursors.Default
        Me.TemPren4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TemPren4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TemPren4.IntegralHeight = False
        Me.TemPren4.Location = New System.Drawing.Point(938, 43)
        Me.TemPren4.Margin = New System.Windows.Forms.Padding(4)
        Me.TemPren4.MaxDropDownItems = 12
        Me.TemPren4.Name = "TemPren4"
        Me.TemPren4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TemPren4.Size = New System.Drawing.Size(270, 28)
        Me.TemPren4.Sorted = True
        Me.TemPren4.TabIndex = 21
        '
        'TemAge4
        '
        Me.TemAge4.BackColor = System.Drawing.SystemColors.Window
        Me.TemAge4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TemAge4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TemAge4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TemAge4.Location = New System.Drawing.Point(938, 70)
        Me.TemAge4.Margin = New System.Windows.Forms.Padding(4)
        Me.TemAge4.MaxLength = 12
        Me.TemAge4.Name = "TemAge4"
        Me.TemAge4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TemAge4.Size = New System.Drawing.Size(84, 26)
        Me.TemAge4.TabIndex = 22
        '
        'TemProf4
        '
        Me.TemProf4.BackColor = System.Drawing.SystemColors.Window
        Me.TemProf4.Cursor = System.Windows.Forms.Cursors.Default
        Me.TemProf4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TemProf4.IntegralHeight = False
        Me.TemProf4.Location = New System.Drawing.Point(938, 97)
        Me.TemProf4.Margin = New System.Windows.Forms.Padding(4)
        Me.TemProf4.MaxDropDownItems = 12
        Me.TemProf4.Name = "TemProf4"
        Me.TemProf4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TemProf4.Size = New System.Drawing.Size(270, 28)
        Me.TemProf4.Sorted = True
        Me.TemProf4.TabIndex = 23
        '
        'LienTem4
        '
        Me.LienTem4.BackColor = System.Drawing.SystemColors.Window
        Me.LienTem4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LienTem4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LienTem4.IntegralHeight = False
        Me.LienTem4.Location = New System.Drawing.Point(938, 124)
        Me.LienTem4.Margin = New System.Windows.Forms.Padding(4)
        Me.LienTem4.MaxDropDownItems = 12
        Me.LienTem4.Name = "LienTem4"
        Me.LienTem4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LienTem4.Size = New System.Drawing.Size(270, 28)
        Me.LienTem4.Sorted = True
        Me.LienTem4.TabIndex = 24
        '
        'Ecran
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1224, 701)
        Me.Controls.Add(Me.BarreMenu)
        Me.Controls.Add(Me.CadreActe)
        Me.Controls.Add(Me.CadrePers1)
        Me.Controls.Add(Me.CadrePers2)
        Me.Controls.Add(Me.CadreTem)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 82)
        Me.MainMenuStrip = Me.BarreMenu
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Ecran"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.BarreMenu.ResumeLayout(False)
        Me.BarreMenu.PerformLayout()
        Me.CadreActe.ResumeLayout(False)
        Me.CadreActe.PerformLayout()
        Me.CadrePers1.ResumeLayout(False)
        Me.CadrePers1.PerformLayout()
        Me.CadrePers2.ResumeLayout(False)
        Me.CadrePers2.PerformLayout()
        Me.CadreTem.ResumeLayout(False)
        Me.CadreTem.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
