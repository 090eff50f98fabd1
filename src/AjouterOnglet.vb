''' <summary>
''' Builds the ribbon XML for one custom tab and appends it to the shared doc buffer. Leaving the
''' name box rebuilds the tab's opening markup (tab element, a first group and a Personnaliser
''' button) into texteOnglet. Closing writes that markup, then the public texteGroupe or texteOutil
''' buffer, whichever the chosen flag selects, then the closing tab tag. Load must run first because
''' it creates all three builders. Each choice button sets one flag and clears the other, so only
''' one kind of content is appended.
''' </summary>
Public Class AjouterOnglet
    Private texteOnglet As Text.StringBuilder
    Public texteGroupe, texteOutil As Text.StringBuilder
    Private groupe_cree, outil_cree As Boolean
    Private Function Creer_Onglet(ByVal nom As String) As String
        ' Ids come from the shared nbTab and nbGroupe counters, which are advanced after use; for
        ' example, nbTab = 2 gives Onglet2 and button id personnaliser2.
        Dim id_onglet As String = "Onglet" + CStr(nbTab)
        Dim id_groupe As String = "Groupe" + CStr(nbGroupe)
        ' Escaping the name keeps quotes or angle brackets typed by the user from breaking the
        ' label attribute.
        Dim texte As String = "<tab id=" & Chr(34) + id_onglet + Chr(34) & " label =" & Chr(34) + Security.SecurityElement.Escape(nom) + Chr(34) + " insertBeforeMso=" & Chr(34) + "TabPageLayoutWord" + Chr(34) & ">"
        texte += "<group id=" & Chr(34) + id_groupe + Chr(34) & " > "
        texte += "<button id=" & Chr(34) + "personnaliser" + CStr(nbTab) + Chr(34) & " label=" & Chr(34) + "Personnaliser" + Chr(34) & " image=" & Chr(34) + "personnaliser" + Chr(34) & " size=" & Chr(34) + "large" + Chr(34) & " onAction=" & Chr(34) + "informations" + Chr(34) & " />"
        texte += "</group>"
        nbTab += 1
        nbGroupe += 1
        Return texte
    End Function

    Private Sub NomOnglet_Leave(sender As Object, e As EventArgs) Handles NomOnglet.Leave
        ' Each Leave rebuilds the markup and advances the counters again; an empty name falls back
        ' to "onglet" plus the current nbTab.
        If NomOnglet.Text <> "" Then
            texteOnglet.Clear()
            texteOnglet.Append(Creer_Onglet(NomOnglet.Text))
        Else
            texteOnglet.Clear()
            texteOnglet.Append(Creer_Onglet("onglet" + nbTab.ToString()))

        End If
    End Sub

    Private Sub ButtonFermerOnglet_Click(sender As Object, e As EventArgs) Handles ButtonFermerOnglet.Click

        doc.Append(texteOnglet)
        If groupe_cree Then
            doc.Append(texteGroupe)
            texteGroupe.Clear()
        End If
        If outil_cree Then
            ' Loose tools get their own group, numbered from nbGroupe, which is then advanced so
            ' the next group id differs.
            doc.Append("<group id=" & Chr(34) + "Groupe" + CStr(nbGroupe) + Chr(34) & " > ")
            doc.Append(texteOutil)
            doc.Append("</group>")
            nbGroupe += 1
            texteOutil.Clear()
        End If
        doc.Append(" </tab>")
        CreerRuban.Show()
        Me.Close()

    End Sub

    Private Sub ButtonCreerGroupe_Click(sender As Object, e As EventArgs) Handles ButtonCreerGroupe.Click
        Me.Hide()
        groupe_cree = True
        outil_cree = False
        ButtonAjouterOutils.Visible = False
        AjouterGroupe.Show()

    End Sub

    Private Sub AjouterOnglet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        texteOnglet = New Text.StringBuilder()
        texteGroupe = New Text.StringBuilder()
        texteOutil = New Text.StringBuilder()
        groupe_cree = False
        outil_cree = False
        ButtonAjouterOutils.Visible = True
    End Sub

    Private Sub ButtonAjouterOutils_Click(sender As Object, e As EventArgs) Handles ButtonAjouterOutils.Click
        Me.Hide()
        groupe_cree = False
        outil_cree = True
        ButtonCreerGroupe.Visible = False
        ButtonAjouterOutils.Visible = False
        AjouterOutils.Appelant.Text = "onglet"
        AjouterOutils.Destinataire.Text = "Onglet : " + NomOnglet.Text
        AjouterOutils.Show()
    End Sub
End Class
