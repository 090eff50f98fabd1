<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AjouterGroupe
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NomGroupe = New System.Windows.Forms.TextBox()
        Me.ButtonAjouterOutils = New System.Windows.Forms.Button()
        Me.ButtonFermerGroupe = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 29)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(183, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nom du groupe à créer : "
        '
        'NomGroupe
        '
        Me.NomGroupe.Location = New System.Drawing.Point(203, 29)
        Me.NomGroupe.Name = "NomGroupe"
        Me.NomGroupe.Size = New System.Drawing.Size(186, 26)
        Me.NomGroupe.TabIndex = 1
        '
        'ButtonAjouterOutils
        '
        Me.ButtonAjouterOutils.Location = New System.Drawing.Point(122, 103)
        Me.ButtonAjouterOutils.Name = "ButtonAjouterOutils"
        Me.ButtonAjouterOutils.Size = New System.Drawing.Size(121, 59)
        Me.ButtonAjouterOutils.TabIndex = 2
        Me.ButtonAjouterOutils.Text = "Ajouter des outils"
        Me.ButtonAjouterOutils.UseVisualStyleBackColor = True
        '
        'ButtonFermerGroupe
        '
        Me.ButtonFermerGroupe.Location = New System.Drawing.Point(122, 202)
        Me.ButtonFermerGroupe.Name = "ButtonFermerGroupe"
        Me.ButtonFermerGroupe.Size = New System.Drawing.Size(121, 59)
        Me.ButtonFermerGroupe.TabIndex = 3
        Me.ButtonFermerGroupe.Text = "Fermer le groupe"
        Me.ButtonFermerGroupe.UseVisualStyleBackColor = True
        '
        'AjouterGroupe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Honeydew
        Me.ClientSize = New System.Drawing.Size(403, 275)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButtonFermerGroupe)
        Me.Controls.Add(Me.ButtonAjouterOutils)
        Me.Controls.Add(Me.NomGroupe)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "AjouterGroupe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ajouter un Groupe"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents NomGroupe As TextBox
    Friend WithEvents ButtonAjouterOutils As Button
    Friend WithEvents ButtonFermerGroupe As Button
End Class
