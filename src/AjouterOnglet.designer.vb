<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AjouterOnglet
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
        Me.NomOnglet = New System.Windows.Forms.TextBox()
        Me.ButtonCreerGroupe = New System.Windows.Forms.Button()
        Me.ButtonAjouterOutils = New System.Windows.Forms.Button()
        Me.ButtonFermerOnglet = New System.Windows.Forms.Button()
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
        Me.Label1.Text = "Nom de l'onglet à créer : "
        '
        'NomOnglet
        '
        Me.NomOnglet.Location = New System.Drawing.Point(203, 29)
        Me.NomOnglet.Name = "NomOnglet"
        Me.NomOnglet.Size = New System.Drawing.Size(186, 26)
        Me.NomOnglet.TabIndex = 1
        '
        'ButtonCreerGroupe
        '
        Me.ButtonCreerGroupe.Location = New System.Drawing.Point(28, 103)
        Me.ButtonCreerGroupe.Name = "ButtonCreerGroupe"
        Me.ButtonCreerGroupe.Size = New System.Drawing.Size(121, 59)
        Me.ButtonCreerGroupe.TabIndex = 2
        Me.ButtonCreerGroupe.Text = "Créer un groupe"
        Me.ButtonCreerGroupe.UseVisualStyleBackColor = True
        '
        'ButtonAjouterOutils
        '
        Me.ButtonAjouterOutils.Location = New System.Drawing.Point(214, 103)
        Me.ButtonAjouterOutils.Name = "ButtonAjouterOutils"
        Me.ButtonAjouterOutils.Size = New System.Drawing.Size(121, 59)
        Me.ButtonAjouterOutils.TabIndex = 3
        Me.ButtonAjouterOutils.Text = "Ajouter des outils"
        Me.ButtonAjouterOutils.UseVisualStyleBackColor = True
        '
        'ButtonFermerOnglet
        '
        Me.ButtonFermerOnglet.Location = New System.Drawing.Point(122, 202)
        Me.ButtonFermerOnglet.Name = "ButtonFermerOnglet"
        Me.ButtonFermerOnglet.Size = New System.Drawing.Size(121, 59)
        Me.ButtonFermerOnglet.TabIndex = 4
        Me.ButtonFermerOnglet.Text = "Fermer l'onglet"
        Me.ButtonFermerOnglet.UseVisualStyleBackColor = True
        '
        'AjouterOnglet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightCyan
        Me.ClientSize = New System.Drawing.Size(403, 275)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButtonFermerOnglet)
        Me.Controls.Add(Me.ButtonAjouterOutils)
        Me.Controls.Add(Me.ButtonCreerGroupe)
        Me.Controls.Add(Me.NomOnglet)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "AjouterOnglet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ajouter un Onglet"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents NomOnglet As TextBox
    Friend WithEvents ButtonCreerGroupe As Button
    Friend WithEvents ButtonAjouterOutils As Button
    Friend WithEvents ButtonFermerOnglet As Button
End Class
