' Closes the ribbon XML left open by Creer_Xml, writes it to the path shown in Chemin, then hands
' control back to Traiter_Fichier2.
Imports System.IO
Imports System.IO.Compression
Public Class CreerRuban
    Private Sub ButtonFin_Click(sender As Object, e As EventArgs) Handles ButtonFin.Click
        doc.Append(" </tabs> </ribbon> </customUI>")
        File.WriteAllText(Chemin.Text, doc.ToString)
        Me.Close()
        Module1.Traiter_Fichier2()
    End Sub

    Private Sub ButtonOnglet_Click(sender As System.Object, e As System.EventArgs) Handles ButtonOnglet.Click
        Me.Hide()
        AjouterOnglet.Show()
    End Sub
End Class
