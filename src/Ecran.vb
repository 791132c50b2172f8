<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class Ecran
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form

    Friend WithEvents TemProf2 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Each WithEvents field lets a Handles clause in this partial class attach event handlers.
    ''' When the field is assigned a different control, VB detaches those handlers from the old
    ''' control and attaches them to the new one, so swapping a control at run time keeps its
    ''' handlers.
    ''' </summary>
    Friend WithEvents LienTem2 As System.Windows.Forms.ComboBox
    Friend WithEvents TemNom3 As System.Windows.Forms.ComboBox
    Friend WithEvents TemPren3 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The age fields are TextBox controls while their siblings are ComboBox controls, so they
    ''' offer no item list and hold only free typed text.
    ''' </summary>
    Friend WithEvents TemAge3 As System.Windows.Forms.TextBox
    Friend WithEvents TemProf3 As System.Windows.Forms.ComboBox
    Friend WithEvents LienTem3 As System.Windows.Forms.ComboBox
    Friend WithEvents TemNom4 As System.Windows.Forms.ComboBox
    Friend WithEvents TemPren4 As System.Windows.Forms.ComboBox
    Friend WithEvents TemAge4 As System.Windows.Forms.TextBox
    Friend WithEvents TemProf4 As System.Windows.Forms.ComboBox
    Friend WithEvents LienTem4 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' ComboTri is a ToolStripComboBox rather than a ComboBox, so it must be hosted on a tool strip
    ''' or menu and is not a member of the form's Controls collection.
    ''' </summary>
    Friend WithEvents ComboTri As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents NotesActe As System.Windows.Forms.TextBox
    Friend WithEvents CheckMereDecede1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckPereDecede1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckMereDecede2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckPereDecede2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckDecede2 As System.Windows.Forms.CheckBox
    Friend WithEvents LabelNotesParents2 As System.Windows.Forms.Label
    Friend WithEvents NoteMere2 As System.Windows.Forms.TextBox
    Friend WithEvents LabelDateNaisRepu As System.Windows.Forms.Label
    Friend WithEvents LabelDateNaisRepu2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Menu items raise Click as ToolStripItem objects, and Handles clauses bind to these fields
    ''' the same way they bind to controls.
    ''' </summary>
    Friend WithEvents MenuStats As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCtrlN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelDateRepu As System.Windows.Forms.Label
    Friend WithEvents LabelCleUnique As System.Windows.Forms.Label
    Friend WithEvents CleUnique As System.Windows.Forms.TextBox
    Friend WithEvents AgeMere1 As System.Windows.Forms.TextBox
    Friend WithEvents ProfMere1 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelAgeParents1 As System.Windows.Forms.Label
    Friend WithEvents AgePere1 As System.Windows.Forms.TextBox
    Friend WithEvents NomPere1 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelMere1 As System.Windows.Forms.Label
    Friend WithEvents ProfPere1 As System.Windows.Forms.ComboBox
    Friend WithEvents SousLieuActe As System.Windows.Forms.ComboBox
    Friend WithEvents DateDecesMere1 As System.Windows.Forms.TextBox
    Friend WithEvents DateDecesPere1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' From here the types are written without their namespace, so these lines compile only while
    ''' System.Windows.Forms is imported for this file or project.
    ''' </summary>
    Friend WithEvents LabelSexe2 As Label
    Friend WithEvents Sexe2 As TextBox
    Friend WithEvents DateDecesMere2 As TextBox
    Friend WithEvents DateDecesPere2 As TextBox
    Friend WithEvents MenuAPropos As ToolStripMenuItem
    Friend WithEvents LieuDecesVeuv2 As ComboBox
    Friend WithEvents LieuDecesMere2 As ComboBox
    Friend WithEvents LieuDecesPere2 As ComboBox
    Friend WithEvents LabelLieuDecesParentsVeuv2 As Label
    Friend WithEvents MenuImprTablEp As ToolStripMenuItem
    Friend WithEvents SourceActe As ComboBox

    ''' <summary>
    ''' As an Integer field, keyAscii reads as 0 until it is assigned. Because it is Friend, any
    ''' code in the assembly can read or change it, not only this form.
    ''' </summary>
    Friend keyAscii As Integer
    ''' <summary>
    ''' These four strings start as Nothing, not "". VB's = and &lt;&gt; operators treat Nothing as
    ''' equal to "", but calling a String method such as Trim or Length on one that was never
    ''' assigned throws NullReferenceException.
    ''' </summary>
    Friend Nom1Old As String
    Friend Nom2Old As String
    Friend NomPere1Old As String
    Friend NomPere2Old As String
End Class
