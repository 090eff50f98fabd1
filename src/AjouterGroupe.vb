Public Class AjouterGroupe
    Public groupe As Text.StringBuilder

    Private Sub AjouterGroupe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        groupe = New Text.StringBuilder()
    End Sub

    Private Sub ButtonAjouterOutils_Click(sender As Object, e As EventArgs) Handles ButtonAjouterOutils.Click
        Me.Hide()
        AjouterOutils.Appelant.Text = "groupe"
        AjouterOutils.Destinataire.Text = "Groupe : " + NomGroupe.Text
        AjouterOutils.Show()
    End Sub

    ''' <summary>
    ''' Adds the group, with the tools chosen for it, to the tab's groups; an empty name gives
    ''' "groupe" and the group's number.
    ''' </summary>
    Private Sub ButtonFermerGroupe_Click(sender As Object, e As EventArgs) Handles ButtonFermerGroupe.Click
        Dim nom As String = NomGroupe.Text
        If nom = "" Then
            nom = "groupe" + nbGroupe.ToString()
        End If
        AjouterOnglet.texteGroupe.Append("<group id=" & Chr(34) + "Groupe" + CStr(nbGroupe) + Chr(34) & " label=" & Chr(34) + Security.SecurityElement.Escape(nom) + Chr(34) & " > ")
        AjouterOnglet.texteGroupe.Append(groupe)
        AjouterOnglet.texteGroupe.Append("</group>")
        nbGroupe += 1
        AjouterOnglet.Show()
        Me.Close()
    End Sub
End Class
