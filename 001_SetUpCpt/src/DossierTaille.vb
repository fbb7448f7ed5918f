Public Class DossierTaille
    Dim TailleDir As Double

    ' Somme des tailles de tous les fichiers du dossier et de ses sous-dossiers
    Public Sub Taille_dossier(ByVal Dossier As String)
        TailleDir = 0
        For Each Fichier As String In IO.Directory.GetFiles(Dossier, "*", IO.SearchOption.AllDirectories)
            TailleDir += New IO.FileInfo(Fichier).Length
        Next
    End Sub

    Public Function GetTailledDir() As Double
        Return TailleDir
    End Function
End Class
