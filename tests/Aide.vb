Imports System.IO
Imports System.IO.Compression
Imports System.Reflection
Imports System.Xml.Linq

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the program's forms (the default instances that the program itself
''' uses), one UI thread per test, a template made for the test, and the closing of a MsgBox.
''' </summary>
Module Aide
    Friend ReadOnly Property Formes As AdaptBrisato.My.MyProject.MyForms
        Get
            Return AdaptBrisato.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Runs the test's body on its own STA thread, as a window's thread, then closes every form so
    ''' that the next test gets new ones.
    ''' </summary>
    Sub SurFilUI(corps As Action)
        Dim erreur As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Dim fil As New Threading.Thread(
            Sub()
                Try
                    corps()
                Catch ex As Exception
                    erreur = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                Finally
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        f.Dispose()
                    Next
                End Try
            End Sub)
        fil.SetApartmentState(Threading.ApartmentState.STA)
        fil.Start()
        fil.Join()
        If erreur IsNot Nothing Then erreur.Throw()
    End Sub

    ''' <summary>
    ''' A new folder holding a.dotm: a zip with an old customUI/customUI14.xml and two other parts.
    ''' </summary>
    Function CreerModele() As String
        Dim dossier As String = Path.Combine(Path.GetTempPath(), "modeles" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dossier)
        Dim modele As String = Path.Combine(dossier, "a.dotm")
        Using zip As ZipArchive = ZipFile.Open(modele, ZipArchiveMode.Create)
            For Each partie In {"customUI/customUI14.xml", "word/document.xml", "[Content_Types].xml"}
                Using ecrivain As New StreamWriter(zip.CreateEntry(partie).Open())
                    ecrivain.Write("<ancien partie=""" & partie & """/>")
                End Using
            Next
        End Using
        Return modele
    End Function

    ''' <summary>
    ''' Expands the Explorateur tree from the root "/" down to the path and selects its node, as
    ''' a user's clicks do.
    ''' </summary>
    Sub Choisir(chemin As String)
        Dim noeud As TreeNode = Formes.Explorateur.MytrView1.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "/")
        For Each nom In chemin.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
            noeud.Expand()
            noeud = noeud.Nodes(nom)
        Next
        Formes.Explorateur.MytrView1.SelectedNode = noeud
    End Sub

    ''' <summary>
    ''' A user's click: the control takes the focus, so the one that had it leaves, then Click.
    ''' </summary>
    Sub Cliquer(controle As Control)
        controle.Focus()
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(controle, {EventArgs.Empty})
    End Sub

    Sub Saisir(boite As TextBox, texte As String)
        boite.Focus()
        boite.Text = texte
    End Sub

    ''' <summary>
    ''' Closes the next MsgBox once it shows; the function returned gives its text.
    ''' </summary>
    Function FermerMessage() As Func(Of String)
        Dim texte As String = Nothing
        Dim minuterie As New Timer With {.Interval = 100}
        AddHandler minuterie.Tick,
            Sub()
                Dim boite As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                If boite IsNot Nothing Then
                    minuterie.Stop()
                    texte = CStr(boite.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(boite))
                    boite.Close()
                End If
            End Sub
        minuterie.Start()
        Return Function() texte
    End Function

    ''' <summary>
    ''' Selects the template in Explorateur, with or without the voice, and clicks "Traiter".
    ''' </summary>
    Sub Traiter(modele As String, Optional voix As Boolean = False)
        Formes.Explorateur.Show()
        Choisir(modele)
        Formes.Explorateur.SVOui.Checked = voix
        Formes.Explorateur.SVNon.Checked = Not voix
        Cliquer(Formes.Explorateur.Button1)
    End Sub

    ''' <summary>
    ''' In the open tool window, selects each tool by number in ListBox1 and clicks "Sélectionner".
    ''' </summary>
    Sub ChoisirOutils(ParamArray numeros As Integer())
        Dim fenetre = Formes.AjouterOutils
        For Each numero In numeros
            fenetre.ListBox1.SelectedItem = fenetre.ListBox1.Items.Cast(Of AdaptBrisato.classeOutils).First(Function(o) o.monNumero = numero)
            Cliquer(fenetre.ButSelection)
        Next
    End Sub

    ''' <summary>
    ''' From "Creer le Ruban": a new tab named nom, and its tool window opened.
    ''' </summary>
    Function OuvrirOutils(nom As String) As AdaptBrisato.AjouterOutils
        Cliquer(Formes.CreerRuban.ButtonOnglet)
        Saisir(Formes.AjouterOnglet.NomOnglet, nom)
        Cliquer(Formes.AjouterOnglet.ButtonAjouterOutils)
        Return Formes.AjouterOutils
    End Function

    ''' <summary>
    ''' From "Creer le Ruban": a named tab holding the tools given, back to "Creer le Ruban".
    ''' </summary>
    Sub AjouterUnOnglet(nom As String, ParamArray outils As Integer())
        OuvrirOutils(nom)
        ChoisirOutils(outils)
        Cliquer(Formes.AjouterOutils.Fermer)
        Cliquer(Formes.AjouterOnglet.ButtonFermerOnglet)
    End Sub

    ''' <summary>
    ''' The ribbon's tabs in the template's customUI/customUI14.xml.
    ''' </summary>
    Function LireOnglets(modele As String) As List(Of XElement)
        Using zip As ZipArchive = ZipFile.OpenRead(modele)
            Using lecteur As New StreamReader(zip.GetEntry("customUI/customUI14.xml").Open())
                Return XDocument.Parse(lecteur.ReadToEnd()).Descendants().Where(Function(e) e.Name.LocalName = "tab").ToList()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' The labels of an element's children, in order.
    ''' </summary>
    Function Etiquettes(element As XElement) As String()
        Return element.Elements().Select(Function(e) CStr(e.Attribute("label"))).ToArray()
    End Function
End Module
