Imports System.IO

' Règles du module Secur, partagé par les jeux.
Public Class SecurTests
    ReadOnly Secur As Type = GetType(SetUpCpt.Form1).Assembly.GetType("SetUpCpt.Secur")

    <Fact>
    Public Sub RecupRepParent_prend_la_cle_du_dossier_parent()
        If Relance() Then Return
        Dim cle As String = Path.Combine(Application.StartupPath, "CleCompteur.bin")
        Dim parent As String = Path.Combine(Directory.GetParent(Application.StartupPath).FullName, "CleCompteur.bin")
        File.Delete(cle)
        Using f As New SetUpCpt.Form1 : f.Show() : End Using   ' premier lancement : écrit la clé
        File.Move(cle, parent)
        Try
            Appel(Secur, "RecupRepParent")
            Assert.True(CBool(Appel(Secur, "LectureFichier")))
            Assert.Equal(File.ReadAllBytes(parent), CType(Champ(Secur, "Stringcle"), Byte()))
        Finally
            File.Delete(parent)
        End Try
    End Sub
End Class
