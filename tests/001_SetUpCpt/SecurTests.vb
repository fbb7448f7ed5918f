' Règles du module Secur, partagé par les jeux.
Public Class SecurTests
    ''' <summary>
    ''' Secur is found by name in the SetUpCpt assembly; Appel, Champ and Fixe reach its members
    ''' through this Type.
    ''' </summary>
    ReadOnly Secur As Type = GetType(SetUpCpt.Form1).Assembly.GetType("SetUpCpt.Secur")

    <Fact>
    Public Sub RecupRepParent_prend_la_cle_du_dossier_parent()
        If Relance() Then Return
        Dim cle As String = Path.Combine(Application.StartupPath, "CleCompteur.bin")
        ' Same file name one folder up, the place RecupRepParent is tested on.
        Dim parent As String = Path.Combine(Directory.GetParent(Application.StartupPath).FullName, "CleCompteur.bin")
        File.Delete(cle)
        Using f As New SetUpCpt.Form1 : f.Show() : End Using   ' premier lancement : écrit la clé
        File.Move(cle, parent)
        Try
            Appel(Secur, "RecupRepParent")
            Assert.True(CBool(Appel(Secur, "LectureFichier")))
            ' After the read, Stringcle holds exactly the bytes of the parent's file.
            Assert.Equal(File.ReadAllBytes(parent), CType(Champ(Secur, "Stringcle"), Byte()))
        Finally
            File.Delete(parent)
        End Try
    End Sub

    <Fact>
    Public Sub VerifFichier_refuse_une_cle_modifiee()
        If Relance() Then Return
        Dim cle As String = Path.Combine(Application.StartupPath, "CleCompteur.bin")
        File.Delete(cle)
        Using f As New SetUpCpt.Form1 : f.Show() : End Using
        Appel(Secur, "LectureFichier")
        Assert.True(CBool(Appel(Secur, "VerifFichier")))
        Dim octets As Byte() = CType(Champ(Secur, "Stringcle"), Byte())
        ' Stringcle is an array, so changing one byte of it changes the loaded key in memory
        ' without touching the file; Mod 256 wraps 255 to 0.
        octets(100) = CByte((octets(100) + 1) Mod 256)
        Assert.False(CBool(Appel(Secur, "VerifFichier")))
    End Sub

    <Fact>
    Public Sub CreeFichier_garde_l_etat_dans_un_octet()
        If Relance() Then Return
        Appel(Secur, "GenereCode")
        ' Every key written in the loop stores state 2.
        Fixe(Secur, "ForInstYN", 2)
        For i As Integer = 1 To 2000                ' environ une écriture sur 170 débordait
            ' New Byte(1024) is 1025 bytes because the bound is inclusive; the buffer is replaced
            ' before each of the 2000 writes.
            Fixe(Secur, "Stringcle", New Byte(1024) {})
            Appel(Secur, "CreeFichier")
        Next
        Appel(Secur, "LectureFichier")
        Assert.Equal(2, CInt(Appel(Secur, "Dejainst")))
        Assert.True(CBool(Appel(Secur, "VerifFichier")))
        ' Removes the key that the loop wrote.
        File.Delete(Path.Combine(Application.StartupPath, "CleCompteur.bin"))
    End Sub
End Class
