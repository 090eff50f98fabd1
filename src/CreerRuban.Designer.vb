<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CreerRuban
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
        Me.ButtonOnglet = New System.Windows.Forms.Button()
        Me.ButtonFin = New System.Windows.Forms.Button()
        Me.Chemin = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ButtonOnglet
        '
        Me.ButtonOnglet.Location = New System.Drawing.Point(62, 56)
        Me.ButtonOnglet.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonOnglet.Name = "ButtonOnglet"
        Me.ButtonOnglet.Size = New System.Drawing.Size(116, 64)
        Me.ButtonOnglet.TabIndex = 0
        Me.ButtonOnglet.Text = "Ajouter un onglet"
        Me.ButtonOnglet.UseVisualStyleBackColor = True
        '
        'ButtonFin
        '
        Me.ButtonFin.Location = New System.Drawing.Point(62, 130)
        Me.ButtonFin.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonFin.Name = "ButtonFin"
        Me.ButtonFin.Size = New System.Drawing.Size(116, 64)
        Me.ButtonFin.TabIndex = 1
        Me.ButtonFin.Text = "Terminer"
        Me.ButtonFin.UseVisualStyleBackColor = True
        '
        'Chemin
        '
        Me.Chemin.AutoSize = True
        Me.Chemin.Location = New System.Drawing.Point(12, 9)
        Me.Chemin.Name = "Chemin"
        Me.Chemin.Size = New System.Drawing.Size(57, 20)
        Me.Chemin.TabIndex = 2
        Me.Chemin.Text = "Label1"
        Me.Chemin.Visible = False
        '
        'CreerRuban
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Linen
        Me.ClientSize = New System.Drawing.Size(239, 208)
        Me.ControlBox = False
        Me.Controls.Add(Me.Chemin)
        Me.Controls.Add(Me.ButtonFin)
        Me.Controls.Add(Me.ButtonOnglet)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CreerRuban"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Creer le Ruban"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ButtonOnglet As Button
    Friend WithEvents ButtonFin As Button
    Friend WithEvents Chemin As Label
End Class
