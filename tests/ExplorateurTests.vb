Imports System.IO

''' <summary>
''' Checks that the startup form is the default Explorateur instance, that it lists the root "/" and
''' that ButtonFin disposes it.
''' </summary>
Public Class ExplorateurTests

    ''' <summary>
    ''' Subclasses the program's application to get its main form as My.Application gets it.
    ''' </summary>
    Private Class Demarrage
        Inherits AdaptBrisato.My.MyApplication
        ''' <summary>
        ''' OnCreateMainForm is the hook My.Application calls to set MainForm, so calling it here
        ''' yields the same startup form without running the application.
        ''' </summary>
        Function FormePrincipale() As Form
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    <Fact>
    Sub LaFormePrincipaleListeLaRacineEtSeFerme()
        SurFilUI(
            Sub()
                Dim principale As Form = New Demarrage().FormePrincipale()
                ' Same object, not an equal one, so clicks made through Formes.Explorateur act on
                ' the window that was shown.
                Assert.Same(Formes.Explorateur, principale)
                principale.Show()
                Assert.Contains("/", Formes.Explorateur.MytrView1.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                ' ButtonFin must leave the form disposed, not just hidden.
                Formes.Explorateur.ButtonFin.PerformClick()
                Assert.True(principale.IsDisposed)
            End Sub)
    End Sub
End Class

Public Class ExplorationTests
    <Fact>
    Sub LesDossiersSOuvrentSousLaRacineEtNeMontrentQueLesModeles()
        SurFilUI(
            Sub()
                Dim modele As String = CreerModele()
                Dim dossier As String = Path.GetDirectoryName(modele)
                File.WriteAllText(Path.Combine(dossier, "notes.txt"), "")
                Directory.CreateDirectory(Path.Combine(dossier, "sous"))
                Formes.Explorateur.Show()
                Choisir(modele)
                Dim noeud As TreeNode = Formes.Explorateur.MytrView1.SelectedNode
                ' The text file beside the template must not be listed; only the subfolder and the
                ' template show, with the folder first.
                Assert.Equal({"sous", "a.dotm"}, noeud.Parent.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                Assert.Equal(modele, Formes.Explorateur.MyPathLabel.Text.Replace("\", "/"))
            End Sub)
    End Sub
End Class

Public Class AProposTests
    <Fact>
    Sub LeBugOuvreLAProposEtOKLeFerme()
        SurFilUI(
            Sub()
                Formes.Explorateur.Show()
                ' PictureBox1 in Explorateur is what opens the about box; Cliquer raises its
                ' Click.
                Cliquer(Formes.Explorateur.PictureBox1)
                Dim apropos = Formes.AboutBox1
                Assert.True(apropos.Visible)
                Dim programme = GetType(AdaptBrisato.Explorateur).Assembly.GetName()
                ' The expected title is the assembly name, so the title in the assembly info must
                ' match it.
                Assert.Equal(programme.Name, apropos.LabelProductName.Text)
                Assert.Equal("Version " & programme.Version.ToString(), apropos.LabelVersion.Text)
                Cliquer(apropos.OKButton)
                ' Close from OKButton must leave the dialog disposed, so the next opening gets a
                ' new one.
                Assert.True(apropos.IsDisposed)
            End Sub)
    End Sub
End Class
