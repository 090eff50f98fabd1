Imports System.Text

''' <summary>
''' Module members are one shared copy for the whole program; object fields stay Nothing until
''' assigned.
''' </summary>
Module VarGlobal
    ''' <summary>
    ''' These counts start at zero.
    ''' </summary>
    Public nbTab As Integer
    Public nbGroupe As Integer
    Public nbBouton As Integer
    '' on crée une string modifiable
    Public doc As StringBuilder ''doc xml
    Public nouveauNom As String '' nom du doc à ouvrir ou enregistrer
    Public chemin As String     '' chemin direectoty courant
    Public chemin_extract As String '' chemin extraction
    Public fichier As String   '' fichier à lire
    Public table As DataTable
    Public tableOutils As ArrayList ''liste de tout les outils
    Public tableOutilsSelection As ArrayList '' liste des outils usage général
    Public SV As Boolean   '' passage poru les FMA give va
End Module
