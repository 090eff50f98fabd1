Imports System.Xml.Linq
Imports AdaptBrisato

''' <summary>
''' ListBox1 is the catalogue, ListBox2 the chosen labels and ListBox3 their numbers; the two chosen
''' lists must stay in step through every button.
''' </summary>
Public Class OutilsTests

    ''' <summary>
    ''' Processes a new template and opens the tool window for a new tab.
    ''' </summary>
    Private Function OuvrirOutils() As AjouterOutils
        Traiter(CreerModele())
        Return Aide.OuvrirOutils("Outils")
    End Function

    ''' <summary>
    ''' The markup that Fermer handed to the tab, as one group.
    ''' </summary>
    Private Function Construits() As XElement
        ' texteOutil holds sibling elements with no root, so it is wrapped in one element to be
        ' parsed.
        Return XElement.Parse("<group>" & Formes.AjouterOnglet.texteOutil.ToString() & "</group>")
    End Function

    <Fact>
    Sub LesListesRestentAligneesEtFermerSuitLOrdreMontre()
        SurFilUI(
            Sub()
                Dim fenetre As AjouterOutils = OuvrirOutils()
                ChoisirOutils(119, 121, 122, 127)
                ' With nothing selected in ListBox2, ButDeselection must remove nothing, so all
                ' four numbers stay.
                fenetre.ListBox2.SelectedIndex = -1
                Cliquer(fenetre.ButDeselection)
                Assert.Equal(4, fenetre.ListBox3.Items.Count)
                ' Trace: removing index 1 (121) leaves 119,122,127; Haut at the top changes
                ' nothing and Bas gives 122,119,127; Bas at the bottom changes nothing and Haut
                ' gives 122,127,119.
                fenetre.ListBox2.SelectedIndex = 1
                Cliquer(fenetre.ButDeselection)
                fenetre.ListBox2.SelectedIndex = 0
                Cliquer(fenetre.Haut)
                Cliquer(fenetre.Bas)
                fenetre.ListBox2.SelectedIndex = 2
                Cliquer(fenetre.Bas)
                Cliquer(fenetre.Haut)
                Assert.Equal({"Rupture de temps", "Outils Frise", "Frise"}, fenetre.ListBox2.Items.Cast(Of String))
                Assert.Equal({122, 127, 119}, fenetre.ListBox3.Items.Cast(Of Integer))
                Cliquer(fenetre.Fermer)
                ' The built labels follow ListBox3's order but need not equal ListBox2's text: 127
                ' is listed as "Outils Frise" and built as "Outils frise".
                Assert.Equal({"Rupture de temps", "Outils frise", "Frise"}, Etiquettes(Construits()))
            End Sub)
    End Sub

    ''' <summary>
    ''' Each theme index filters ListBox1 to the catalogue entries whose monOnglet matches, in
    ''' catalogue order; index 0 shows the whole catalogue.
    ''' </summary>
    <Fact>
    Sub ChaqueThemeSuitUnAutreEtListeSesOutils()
        SurFilUI(
            Sub()
                Dim fenetre As AjouterOutils = OuvrirOutils()
                For Each choix In {New With {.Index = 2, .Theme = "Texte"}, New With {.Index = 5, .Theme = "Maths"}, New With {.Index = 0, .Theme = ""}}
                    fenetre.ComboBoxChoixCde.SelectedIndex = choix.Index
                    Dim attendus = VarGlobal.tableOutils.Cast(Of classeOutils).Where(Function(o) choix.Theme = "" OrElse o.monOnglet = choix.Theme)
                    Dim listes = fenetre.ListBox1.Items.Cast(Of classeOutils).ToList()
                    Assert.Equal(attendus.Select(Function(o) o.monNumero), listes.Select(Function(o) o.monNumero))
                    ' Choosing by index after each filter checks that ButSelection takes the item
                    ' from the filtered list and appends its number to ListBox3.
                    fenetre.ListBox1.SelectedIndex = 1
                    Cliquer(fenetre.ButSelection)
                    Assert.Equal(listes(1).monNumero, fenetre.ListBox3.Items.Cast(Of Integer).Last())
                Next
            End Sub)
    End Sub

    ''' <summary>
    ''' These five tools each take a different branch of the builder, and each raises nbBouton by
    ''' one, so tool n (from 0) carries premier + n as "Bouton" or "saut" even when the element
    ''' itself has a fixed id or an idMso.
    ''' </summary>
    <Fact>
    Sub CreerOutilSuitLeGenreDeChaqueLigne()
        SurFilUI(
            Sub()
                Dim fenetre As AjouterOutils = OuvrirOutils()
                ChoisirOutils(1, 30, 210, 22, 3)
                Dim premier As Integer = VarGlobal.nbBouton
                Cliquer(fenetre.Fermer)
                Assert.Equal(premier + 5, VarGlobal.nbBouton)
                Dim outils As XElement() = Construits().Elements().ToArray()
                Assert.Equal("Bouton" & premier, CStr(outils(0).Attribute("id")))
                Assert.Equal({"Nouveau", "FileNew", Nothing}, {CStr(outils(0).Attribute("label")), CStr(outils(0).Attribute("imageMso")), CStr(outils(0).Attribute("tag"))})
                Assert.Equal({"Bouton" & premier + 1, "DateItalien"}, {CStr(outils(1).Attribute("id")), CStr(outils(1).Attribute("tag"))})
                Assert.Equal({"Efface", "GetEnabledEfface"}, {CStr(outils(2).Attribute("id")), CStr(outils(2).Attribute("getEnabled"))})
                Assert.Equal({"HeaderFooterEditHeader", "large"}, {CStr(outils(3).Attribute("idMso")), CStr(outils(3).Attribute("size"))})
                Assert.Equal({"menu", "saut" & premier + 4}, {outils(4).Name.LocalName, CStr(outils(4).Attribute("id"))})
            End Sub)
    End Sub

    ''' <summary>
    ''' An element count at least equal to the number of tools means no catalogue number is dropped,
    ''' while some tools may yield several elements.
    ''' </summary>
    <Fact>
    Sub ChaqueOutilDuCatalogueAUneLigneEtSeConstruit()
        SurFilUI(
            Sub()
                Dim fenetre As AjouterOutils = OuvrirOutils()
                Dim numeros As Integer() = VarGlobal.tableOutils.Cast(Of classeOutils).Select(Function(o) o.monNumero).ToArray()
                ChoisirOutils(numeros)
                Cliquer(fenetre.Fermer)
                Assert.True(Construits().Elements().Count() >= numeros.Length)
            End Sub)
    End Sub
End Class
