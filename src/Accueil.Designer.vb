<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Accueil
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l’aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l’aide de l’éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Accueil))
        Me.LabelType = New System.Windows.Forms.Label()
        Me.TypeActe = New System.Windows.Forms.ListBox()
        Me.LabelCommune = New System.Windows.Forms.Label()
        Me.Commune = New System.Windows.Forms.ComboBox()
        Me.LabelNumAdh = New System.Windows.Forms.Label()
        Me.NumAdh = New System.Windows.Forms.TextBox()
        Me.LabelNote = New System.Windows.Forms.Label()
        Me.Notes = New System.Windows.Forms.TextBox()
        Me.BoutonOK = New System.Windows.Forms.Button()
        Me.Stats = New System.Windows.Forms.TextBox()
        Me.LabelStats = New System.Windows.Forms.Label()
        Me.LabelSource = New System.Windows.Forms.Label()
        Me.Source = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'LabelType
        '
        Me.LabelType.BackColor = System.Drawing.SystemColors.Control
        Me.LabelType.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelType.Location = New System.Drawing.Point(10, 9)
        Me.LabelType.Name = "LabelType"
        Me.LabelType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelType.Size = New System.Drawing.Size(180, 21)
        Me.LabelType.TabIndex = 0
        Me.LabelType.Text = "Type de relevés"
        '
        'TypeActe
        '
        Me.TypeActe.BackColor = System.Drawing.SystemColors.Window
        Me.TypeActe.Cursor = System.Windows.Forms.Cursors.Default
        Me.TypeActe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TypeActe.ItemHeight = 20
        Me.TypeActe.Items.AddRange(New Object() {"(chargement par module)"})
        Me.TypeActe.Location = New System.Drawing.Point(12, 33)
        Me.TypeActe.Name = "TypeActe"
        Me.TypeActe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TypeActe.Size = New System.Drawing.Size(169, 244)
        Me.TypeActe.TabIndex = 1
        '
        'LabelCommune
        '
        Me.LabelCommune.BackColor = System.Drawing.SystemColors.Control
        Me.LabelCommune.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelCommune.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelCommune.Location = New System.Drawing.Point(187, 15)
        Me.LabelCommune.Name = "LabelCommune"
        Me.LabelCommune.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelCommune.Size = New System.Drawing.Size(97, 21)
        Me.LabelCommune.TabIndex = 2
        Me.LabelCommune.Text = "Commune"
        '
        'Commune
        '
        Me.Commune.BackColor = System.Drawing.SystemColors.Window
        Me.Commune.Cursor = System.Windows.Forms.Cursors.Default
        Me.Commune.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Commune.IntegralHeight = False
        Me.Commune.Location = New System.Drawing.Point(295, 12)
        Me.Commune.Name = "Commune"
        Me.Commune.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Commune.Size = New System.Drawing.Size(245, 28)
        Me.Commune.TabIndex = 3
        '
        'LabelNumAdh
        '
        Me.LabelNumAdh.BackColor = System.Drawing.SystemColors.Control
        Me.LabelNumAdh.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelNumAdh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelNumAdh.Location = New System.Drawing.Point(187, 58)
        Me.LabelNumAdh.Name = "LabelNumAdh"
        Me.LabelNumAdh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelNumAdh.Size = New System.Drawing.Size(97, 21)
        Me.LabelNumAdh.TabIndex = 4
        Me.LabelNumAdh.Text = "N° adhérent"
        Me.LabelNumAdh.Visible = False
        '
        'NumAdh
        '
        Me.NumAdh.AcceptsReturn = True
        Me.NumAdh.BackColor = System.Drawing.SystemColors.Window
        Me.NumAdh.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NumAdh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NumAdh.Location = New System.Drawing.Point(295, 55)
        Me.NumAdh.MaxLength = 5
        Me.NumAdh.Name = "NumAdh"
        Me.NumAdh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NumAdh.Size = New System.Drawing.Size(63, 26)
        Me.NumAdh.TabIndex = 5
        Me.NumAdh.Visible = False
        '
        'LabelNote
        '
        Me.LabelNote.BackColor = System.Drawing.SystemColors.Control
        Me.LabelNote.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelNote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelNote.Location = New System.Drawing.Point(187, 180)
        Me.LabelNote.Name = "LabelNote"
        Me.LabelNote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelNote.Size = New System.Drawing.Size(97, 21)
        Me.LabelNote.TabIndex = 10
        Me.LabelNote.Text = "Notes"
        '
        'Notes
        '
        Me.Notes.AcceptsReturn = True
        Me.Notes.BackColor = System.Drawing.SystemColors.Window
        Me.Notes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Notes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Notes.Location = New System.Drawing.Point(187, 204)
        Me.Notes.MaxLength = 0
        Me.Notes.Multiline = True
        Me.Notes.Name = "Notes"
        Me.Notes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Notes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Notes.Size = New System.Drawing.Size(353, 73)
        Me.Notes.TabIndex = 11
        '
        'BoutonOK
        '
        Me.BoutonOK.BackColor = System.Drawing.SystemColors.Control
        Me.BoutonOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.BoutonOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BoutonOK.Location = New System.Drawing.Point(433, 51)
        Me.BoutonOK.Name = "BoutonOK"
        Me.BoutonOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BoutonOK.Size = New System.Drawing.Size(107, 31)
        Me.BoutonOK.TabIndex = 12
        Me.BoutonOK.Text = "OK"
        Me.BoutonOK.UseVisualStyleBackColor = False
        '
        'Stats
        '
        Me.Stats.Location = New System.Drawing.Point(295, 98)
        Me.Stats.Name = "Stats"
        Me.Stats.ReadOnly = True
        Me.Stats.Size = New System.Drawing.Size(244, 26)
        Me.Stats.TabIndex = 7
        Me.Stats.TabStop = False
        '
        'LabelStats
        '
        Me.LabelStats.AutoSize = True
        Me.LabelStats.Location = New System.Drawing.Point(187, 101)
        Me.LabelStats.Name = "LabelStats"
        Me.LabelStats.Size = New System.Drawing.Size(97, 20)
        Me.LabelStats.TabIndex = 6
        Me.LabelStats.Text = "Statistiques"
        '
        'LabelSource
        '
        Me.LabelSource.BackColor = System.Drawing.SystemColors.Control
        Me.LabelSource.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelSource.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelSource.Location = New System.Drawing.Point(187, 144)
        Me.LabelSource.Name = "LabelSource"
        Me.LabelSource.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelSource.Size = New System.Drawing.Size(97, 21)
        Me.LabelSource.TabIndex = 8
        Me.LabelSource.Text = "Source"
        '
        'Source
        '
        Me.Source.BackColor = System.Drawing.SystemColors.Window
        Me.Source.Cursor = System.Windows.Forms.Cursors.Default
        Me.Source.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Source.IntegralHeight = False
        Me.Source.Location = New System.Drawing.Point(294, 141)
        Me.Source.Name = "Source"
        Me.Source.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Source.Size = New System.Drawing.Size(245, 28)
        Me.Source.TabIndex = 9
        '
        'Accueil
        '
        Me.AcceptButton = Me.BoutonOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(552, 289)
        Me.Controls.Add(Me.Source)
        Me.Controls.Add(Me.LabelSource)
        Me.Controls.Add(Me.LabelStats)
        Me.Controls.Add(Me.Stats)
        Me.Controls.Add(Me.LabelType)
        Me.Controls.Add(Me.TypeActe)
        Me.Controls.Add(Me.LabelCommune)
        Me.Controls.Add(Me.Commune)
        Me.Controls.Add(Me.LabelNumAdh)
        Me.Controls.Add(Me.NumAdh)
        Me.Controls.Add(Me.LabelNote)
        Me.Controls.Add(Me.Notes)
        Me.Controls.Add(Me.BoutonOK)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Accueil"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Informations"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelType As System.Windows.Forms.Label
    Friend WithEvents TypeActe As ListBox
    Friend WithEvents LabelCommune As System.Windows.Forms.Label
    Friend WithEvents Commune As ComboBox
    Friend WithEvents LabelNumAdh As System.Windows.Forms.Label
    Friend WithEvents NumAdh As TextBox
    Friend WithEvents LabelNote As System.Windows.Forms.Label
    Friend WithEvents Notes As TextBox
    Friend WithEvents BoutonOK As Button
    Friend WithEvents Stats As TextBox
    Friend WithEvents LabelStats As Label
    Friend WithEvents LabelSource As Label
    Friend WithEvents Source As ComboBox
End Class
