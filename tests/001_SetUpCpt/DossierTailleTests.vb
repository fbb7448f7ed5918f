''' <summary>
''' Builds a temporary folder with a 100-byte file at its root and a 250-byte file in a subfolder
''' (VB array bounds are inclusive), checks that DossierTaille reports 100 + 250 = 350, and deletes
''' the folder even when the assertion fails.
''' </summary>
Public Class DossierTailleTests
    <Fact>
    Public Sub Taille_dossier_somme_les_fichiers_des_sous_dossiers()
        Dim dossier As String = Path.Combine(Path.GetTempPath, Path.GetRandomFileName)
        Directory.CreateDirectory(Path.Combine(dossier, "sous"))
        File.WriteAllBytes(Path.Combine(dossier, "a.bin"), New Byte(99) {})
        File.WriteAllBytes(Path.Combine(dossier, "sous", "b.bin"), New Byte(249) {})
        Try
            Dim taille As New SetUpCpt.DossierTaille
            taille.Taille_dossier(dossier)
            Assert.Equal(350.0, taille.GetTailledDir())
        Finally
            Directory.Delete(dossier, True)
        End Try
    End Sub
End Class
