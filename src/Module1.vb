' Swaps the ribbon definition inside a .dotm template in two halves, with the ribbon forms in
' between. Traiter_Fichier1 copies the template to a .zip, extracts it to an "extract" folder
' beside it, drops the old customUI14.xml and calls Creer_Xml, which starts the XML in the shared
' doc builder and opens CreerRuban. Once CreerRuban writes the file, Traiter_Fichier2 moves it
' into the extracted tree, zips that tree over the original and reopens Explorateur, reusing the
' paths set by the first half.
Imports System.IO
Imports System.IO.Compression
Module Module1

    Sub Traiter_Fichier1()

        'Extraction du dossier "extract"
        chemin = System.IO.Path.GetDirectoryName(fichier) + "\"
        ' For fichier "D:\m\a.dotm", chemin is "D:\m\", chemin_extract is "D:\m\extract" and
        ' nouveauNom is "D:\m\a.zip".
        chemin_extract = chemin & "extract"

        'Copie et modification de l'extension du doc m en .zip
        Try
            nouveauNom = Changer_Extension(fichier, ".zip")
            My.Computer.FileSystem.CopyFile(fichier, nouveauNom)
        Catch ex As Exception
            ' CopyFile throws if the source is missing or the .zip already exists, and in either
            ' case the whole application exits.
            MsgBox("Vous n'avez pas choisi un fichier .dotm")
            Application.Exit()
            Exit Sub
        End Try

        'Suppression du dossier "extract" (si existant)
        If System.IO.Directory.Exists(chemin_extract) = True Then
            ' ExtractToDirectory fails on files that already exist, so any earlier extraction is
            ' removed first.
            System.IO.Directory.Delete(chemin_extract, True)
        End If

        ZipFile.ExtractToDirectory(nouveauNom, chemin_extract)

        'Suppression du customUI14.xml existant
        If System.IO.File.Exists(chemin_extract + "\customUI\customUI14.xml") Then
            My.Computer.FileSystem.DeleteFile(chemin_extract + "\customUI\customUI14.xml")
        End If

        'Suppression du fichier zip créé
        My.Computer.FileSystem.DeleteFile(nouveauNom)

        'Création du fichier .XML
        Creer_Xml(chemin & "customUI14.xml")

    End Sub

    Sub Traiter_Fichier2()
        'Copie du fichier customUI14.xml dans le document Word
        My.Computer.FileSystem.MoveFile(chemin & "customUI14.xml", chemin_extract & "\customUI\customUI14.xml")

        'Remplacement du fichier
        Call ZipFile.CreateFromDirectory(chemin & "extract", nouveauNom)
        ' CreateFromDirectory needs nouveauNom to be absent, which Traiter_Fichier1 ensured by
        ' deleting it; the original is then replaced by a copy of the new archive.
        My.Computer.FileSystem.DeleteFile(fichier)
        My.Computer.FileSystem.CopyFile(nouveauNom, fichier)
        My.Computer.FileSystem.DeleteFile(nouveauNom)

        'Supression du dossier extract
        Call System.IO.Directory.Delete(chemin_extract, True)

        'Lancement de l'explorateur
        Explorateur.Show()

    End Sub

    Private Function Changer_Extension(filename As String, extension As String) As String
        Return System.IO.Path.ChangeExtension(filename, extension)
    End Function


    Private Sub Creer_Xml(chemin As String)

        'passer les variables à 0
        nbTab = 0
        nbGroupe = 0
        nbBouton = 0

        'créer un nouveau document
        doc = New System.Text.StringBuilder("<customUI xmlns=""http://schemas.microsoft.com/office/2009/07/customui"" onLoad = ""getMonRuban"" > <ribbon startFromScratch=""false""> <tabs>")

        'rajoute l'onglet d'écoute si le paramètre synthèse vocale est à oui
        If SV Then
            ' The optional voice tab is appended before any user tab, and its callbacks are named
            ' only as strings in the XML.
            doc.Append("<tab id = ""OngletVoix"" label=""Voix"" insertBeforeMso=""TabPageLayoutWord"">")
            doc.Append("<group id = ""EcouterTexte"" label=""Ecouter un texte"">")
            doc.Append("<button id = ""parlerV"" label=""Lecture ON"" image=""parler_v"" size=""large"" onAction=""LectureTexteM"" />")
            doc.Append("<button id=""parleron"" imageMso=""TagMarkComplete"" getVisible = ""fncGetVisibleParlerON""/>")
            doc.Append("<button id = ""parlerR"" label=""Lecture OFF"" image=""parler_r"" size=""large"" onAction=""ArretLectureM"" />")
            doc.Append("<button id=""parleroff"" imageMso=""TagMarkComplete"" getVisible = ""fncGetVisibleParlerOFF""/>")
            doc.Append("<button id = ""echoOn"" label=""Echo ON"" image=""echoOn"" size=""large"" onAction=""echoWordsOn"" />")
            doc.Append("<button id=""echV"" imageMso=""TagMarkComplete"" getVisible = ""fncGetVisibleEchoON""/>")
            doc.Append("<button id = ""echoOff"" label=""Echo OFF"" image=""echoOff"" size=""large"" onAction=""echoWordsOff"" />")
            doc.Append("<button id=""echN"" imageMso=""TagMarkComplete"" getVisible = ""fncGetVisibleEchoOFF""/>")
            doc.Append("<button id = ""reglerVitesse"" label=""Régler la lecture"" imageMso=""AnimationAudio"" size=""large"" onAction=""ReglerVitesseLecture"" />")
            doc.Append("</group> </tab>")
        End If

        ' Here chemin is the parameter, the full XML path, and not the module's folder path that
        ' it shadows; CreerRuban writes the file there.
        CreerRuban.Chemin.Text = chemin
        CreerRuban.Show()

    End Sub



End Module
