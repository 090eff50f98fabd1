Imports System.IO
Imports System.Xml.Linq
Imports System.IO.Compression

Public Class TraitementTests

    ''' <summary>
    ''' Traiter opens CreerRuban without extracting customUI yet; ButtonFin writes the tab into the
    ''' template, leaves its other two parts as they were and removes the extract folder.
    ''' </summary>
    <Fact>
    Sub TraiterPuisTerminerEcritLeRubanDansLeModele()
        SurFilUI(
            Sub()
                Dim modele As String = CreerModele()
                Dim dossier As String = Path.GetDirectoryName(modele)
                Traiter(modele)
                Assert.True(Formes.CreerRuban.Visible)
                Assert.False(File.Exists(Path.Combine(dossier, "extract", "customUI", "customUI14.xml")))
                AjouterUnOnglet("Frises", 122, 119, 121)
                Cliquer(Formes.CreerRuban.ButtonFin)

                Dim onglet As XElement = LireOnglets(modele).Single()
                Assert.Equal("Frises", CStr(onglet.Attribute("label")))
                Assert.Equal({"Personnaliser"}, Etiquettes(onglet.Elements().First()))
                Assert.Equal({"Rupture de temps", "Frise", "Barre"}, Etiquettes(onglet.Elements().Last()))
                Using zip As ZipArchive = ZipFile.OpenRead(modele)
                    ' Only customUI14.xml is rewritten: the entry count stays at three and
                    ' word/document.xml keeps the bytes CreerModele gave it.
                    Assert.Equal(3, zip.Entries.Count)
                    Using lecteur As New StreamReader(zip.GetEntry("word/document.xml").Open())
                        Assert.Equal("<ancien partie=""word/document.xml""/>", lecteur.ReadToEnd())
                    End Using
                End Using
                ' Nothing is left beside the template once processing ends, and Explorateur is
                ' shown again.
                Assert.Equal({modele}, Directory.GetFileSystemEntries(dossier))
                Assert.True(Formes.Explorateur.Visible)
            End Sub)
    End Sub

    ''' <summary>
    ''' A folder passed to Traiter shows the message, disposes Explorateur and leaves no open form;
    ''' the folder still holds only a.dotm and sous.
    ''' </summary>
    <Fact>
    Sub UnDossierChoisiDonneLeMessageEtFinitLeProgramme()
        SurFilUI(
            Sub()
                Dim dossier As String = Path.GetDirectoryName(CreerModele())
                Dim choix As String = Directory.CreateDirectory(Path.Combine(dossier, "sous")).FullName
                Dim explorateur As Form = Formes.Explorateur
                ' The closing timer must start before Traiter, because the MsgBox blocks this
                ' thread until it is closed.
                Dim message As Func(Of String) = FermerMessage()
                Traiter(choix)
                Assert.Equal("Vous n'avez pas choisi un fichier .dotm", message())
                Assert.True(explorateur.IsDisposed)
                Assert.Empty(Application.OpenForms)
                Assert.Equal(2, Directory.GetFileSystemEntries(dossier).Length)
            End Sub)
    End Sub

    ''' <summary>
    ''' With voice on, a "Voix" tab is written before the user's tab; with it off, only the user's
    ''' tab is written.
    ''' </summary>
    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Sub LaSyntheseVocaleMetLOngletVoixEnPremier(voix As Boolean)
        SurFilUI(
            Sub()
                Dim modele As String = CreerModele()
                Traiter(modele, voix)
                AjouterUnOnglet("Frises", 119)
                Cliquer(Formes.CreerRuban.ButtonFin)
                Dim onglets As String() = LireOnglets(modele).Select(Function(o) CStr(o.Attribute("label"))).ToArray()
                Assert.Equal(If(voix, {"Voix", "Frises"}, {"Frises"}), onglets)
            End Sub)
    End Sub
End Class
