''' <summary>
''' Each test writes the same small ini text to a temporary file, has Plateforme.GerIni.SetCle
''' change one key, then reads the lines back and deletes the file before asserting. The expected
''' arrays pin down three cases. An existing key is rewritten in place as "key = value". A new key
''' goes after the last key of its section, before the blank line that closes it. A missing section
''' is appended with its key at the very end of the file, with no blank line in front.
''' </summary>
Public Class GerIniTests
    ReadOnly Fichier As String = Path.GetTempFileName

    Private Function Ecrit(section As String, cle As String, valeur As String) As String()
        File.WriteAllLines(Fichier, {"# titre", "[ME]", "Size = 10,20", "", "[LstAppli]", "Locationi1 = 20,100;1", "Except = a.exe", "", "[ImgQuit]", "Location = 1,2"})
        Call New Plateforme.GerIni().SetCle(Fichier, section, cle, valeur)
        Dim lignes As String() = File.ReadAllLines(Fichier)
        File.Delete(Fichier)
        Return lignes
    End Function

    <Fact>
    Public Sub SetCle_remplace_la_valeur_d_une_cle_de_la_section()
        Assert.Equal({"# titre", "[ME]", "Size = 10,20", "", "[LstAppli]", "Locationi1 = 20,200;1", "Except = a.exe", "", "[ImgQuit]", "Location = 1,2"},
                     Ecrit("LstAppli", "Locationi1", "20,200;1"))
    End Sub

    <Fact>
    Public Sub SetCle_ajoute_la_cle_en_fin_de_section()
        Assert.Equal({"# titre", "[ME]", "Size = 10,20", "", "[LstAppli]", "Locationi1 = 20,100;1", "Except = a.exe", "Locationi2 = 20,200;2", "", "[ImgQuit]", "Location = 1,2"},
                     Ecrit("LstAppli", "Locationi2", "20,200;2"))
    End Sub

    <Fact>
    Public Sub SetCle_ajoute_la_section_absente_en_fin_de_fichier()
        Assert.Equal({"# titre", "[ME]", "Size = 10,20", "", "[LstAppli]", "Locationi1 = 20,100;1", "Except = a.exe", "", "[ImgQuit]", "Location = 1,2", "[LblTitre]", "Text = Menu"},
                     Ecrit("LblTitre", "Text", "Menu"))
    End Sub
End Class
