Imports System.Xml.Linq

Public Class RubanTests

    ''' <summary>
    ''' Two tabs, one with markup characters in its label and repeated tools, one unnamed; every id
    ''' across both tabs must be unique.
    ''' </summary>
    <Fact>
    Sub PlusieursOngletsGardentDesIdentifiantsDistincts()
        SurFilUI(
            Sub()
                Dim modele As String = CreerModele()
                Traiter(modele)
                ' Tools with fixed blocks, twice; the simplified operations menu built at 2 and the
                ' complete one at 22.
                AjouterUnOnglet("Frises & <dates> ""1""", 119, 119, 207, 73, 74, 200, 201, 18)
                AjouterUnOnglet("", {73, 74, 200, 201, 18}.Concat(Enumerable.Range(1, 9)).Concat({206}).ToArray())
                Cliquer(Formes.CreerRuban.ButtonFin)
                Dim onglets As List(Of XElement) = LireOnglets(modele)
                ' The label is escaped when written and reads back unchanged; the unnamed tab is
                ' written as "onglet1".
                Assert.Equal({"Frises & <dates> ""1""", "onglet1"}, onglets.Select(Function(o) CStr(o.Attribute("label"))))
                Dim ids = onglets.SelectMany(Function(o) o.DescendantsAndSelf()).Select(Function(e) CStr(e.Attribute("id"))).Where(Function(id) id IsNot Nothing).ToList()
                ' 173 counts every id in both tabs, fixed blocks and menus included, so a change
                ' to any chosen tool's markup changes this number.
                Assert.Equal(173, ids.Count)
                Assert.Equal(ids.Count, ids.Distinct().Count())
            End Sub)
    End Sub

    ''' <summary>
    ''' Each group goes from AjouterOnglet to AjouterGroupe to AjouterOutils and back, so its tools
    ''' land in that group's markup and not directly in the tab's.
    ''' </summary>
    <Fact>
    Sub UnOngletGardeSesGroupesNommesDansLOrdre()
        SurFilUI(
            Sub()
                Dim modele As String = CreerModele()
                Traiter(modele)
                Cliquer(Formes.CreerRuban.ButtonOnglet)
                Saisir(Formes.AjouterOnglet.NomOnglet, "Histoire")
                For Each groupe In {New With {.Nom = "Dates & <jours>", .Outils = {122, 119}}, New With {.Nom = "", .Outils = {121}}}
                    Cliquer(Formes.AjouterOnglet.ButtonCreerGroupe)
                    Saisir(Formes.AjouterGroupe.NomGroupe, groupe.Nom)
                    Cliquer(Formes.AjouterGroupe.ButtonAjouterOutils)
                    ChoisirOutils(groupe.Outils)
                    Cliquer(Formes.AjouterOutils.Fermer)
                    Cliquer(Formes.AjouterGroupe.ButtonFermerGroupe)
                Next
                Cliquer(Formes.AjouterOnglet.ButtonFermerOnglet)
                Cliquer(Formes.CreerRuban.ButtonFin)

                Dim onglet As XElement = LireOnglets(modele).Single()
                Assert.Equal("Histoire", CStr(onglet.Attribute("label")))
                Dim groupes As XElement() = onglet.Elements().ToArray()
                Assert.Equal(3, groupes.Length)
                ' A group holding only Personnaliser comes before the user's groups.
                Assert.Equal({"Personnaliser"}, Etiquettes(groupes(0)))
                Assert.Equal("Dates & <jours>", CStr(groupes(1).Attribute("label")))
                Assert.Equal({"Rupture de temps", "Frise"}, Etiquettes(groupes(1)))
                ' An unnamed group gets label "groupe" plus its number and id "Groupe" plus the
                ' same number, as ButtonFermerGroupe writes them.
                Assert.Equal(CStr(groupes(2).Attribute("id")).Replace("Groupe", "groupe"), CStr(groupes(2).Attribute("label")))
                Assert.Equal({"Barre"}, Etiquettes(groupes(2)))
            End Sub)
    End Sub
End Class
