<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ListActes
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ListActes))
        Me.Liste = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'Liste
        '
        Me.Liste.BackColor = System.Drawing.SystemColors.Window
        Me.Liste.Cursor = System.Windows.Forms.Cursors.Default
        Me.Liste.Font = New System.Drawing.Font("Consolas", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Liste.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Liste.ItemHeight = 18
        Me.Liste.Location = New System.Drawing.Point(3, 3)
        Me.Liste.Margin = New System.Windows.Forms.Padding(4)
        Me.Liste.Name = "Liste"
        Me.Liste.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Liste.Size = New System.Drawing.Size(678, 436)
        Me.Liste.Sorted = True
        Me.Liste.TabIndex = 0
        '
        'ListActes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(684, 458)
        Me.Controls.Add(Me.Liste)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 63)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ListActes"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Liste des actes"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Liste As ListBox
End Class
