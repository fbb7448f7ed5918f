' Le lanceur sur une suite que le test installe : son propre dossier, et des dossiers de programmes
' dont chaque « exe » est un script qui note son lancement.
Public Class MenuTests
    Implements IDisposable
    ''' <summary>
    ''' One fixed folder under the temporary directory is shared by every test and rebuilt each time
    ''' SurSuite runs.
    ''' </summary>
    Shared ReadOnly Suite As String = Path.Combine(Path.GetTempPath, "suite-abf")
    ''' <summary>
    ''' The fake programs append their names to this file when they are launched.
    ''' </summary>
    Shared ReadOnly Lances As String = Path.Combine(Suite, "lances.txt")

    ''' <summary>Dans le processus de test : installe la suite (le lanceur et nb programmes) et y
    ''' rejoue le test ; renvoie False dans le fils.</summary>
    Private Function SurSuite(nb As Integer, test As String) As Boolean
        ' In the child the method returns False, so the test body runs there against the installed
        ' suite.
        If DansLeFils Then Return False
        Dim tests As String = AppDomain.CurrentDomain.BaseDirectory
        Dim lanceur As String = Path.Combine(Suite, "006_Plateforme")
        ' Removing an earlier suite first keeps leftover program folders from adding tiles.
        If Directory.Exists(Suite) Then Directory.Delete(Suite, True)
        Directory.CreateDirectory(Path.Combine(lanceur, "ini"))
        Directory.CreateDirectory(Path.Combine(lanceur, "Images"))
        ' The launcher, its config, its ini and the default tile image are copied from the test
        ' output folder.
        For Each f As String In {"Plateforme.exe", "Plateforme.exe.config", "ini/Plateforme.ini", "Images/Sansimage.jpg"}
            File.Copy(Path.Combine(tests, f), Path.Combine(lanceur, f))
        Next
        Programme("002_Snooker", "Snooker")
        ' Each of the two named programs gets an empty config file, with different letter case in
        ' its extension.
        File.WriteAllText(Path.Combine(Suite, "002_Snooker", "Snooker.exe.CONFIG"), "")
        Programme("007_Triathlon", "Triathlon")
        File.WriteAllText(Path.Combine(Suite, "007_Triathlon", "Triathlon.exe.config"), "")
        ' Programs Jeu3 up to Jeu<nb> are added, so nb = 9 gives nine programs and nb = 2 adds
        ' none.
        For i As Integer = 3 To nb
            Programme("Jeu" & i, "Jeu" & i)
        Next
        DossierFils = lanceur
        Return Relance(test)
    End Function

    Private Sub Programme(dossier As String, nom As String)
        Dim exe As String = Path.Combine(Suite, dossier, nom & ".exe")
        Directory.CreateDirectory(Path.GetDirectoryName(exe))
        ' Each exe is a shell script that appends its own name to the launch file; chmod makes it
        ' executable so it can be started.
        File.WriteAllText(exe, "#!/bin/sh" & vbLf & "echo " & nom & " >> " & Lances & vbLf)
        Process.Start("chmod", "+x " & exe).WaitForExit()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DossierFils = Nothing
        ' Only the parent process deletes the suite, so the child never removes the folder it runs
        ' from.
        If Not DansLeFils And Directory.Exists(Suite) Then Directory.Delete(Suite, True)
    End Sub

    Private Function Lance() As Plateforme.Form1
        Dim f As New Plateforme.Form1
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub Menu_montre_une_tuile_par_programme_aux_places_de_l_ini()
        If SurSuite(2, NameOf(Menu_montre_une_tuile_par_programme_aux_places_de_l_ini)) Then Return
        Dim f As Plateforme.Form1 = Lance()
        ' Each LstFile entry is the exe name, a star, then the program folder followed by a
        ' backslash.
        Assert.Equal({"Snooker.exe*" & Suite & "/002_Snooker\", "Triathlon.exe*" & Suite & "/007_Triathlon\"},
                     CType(Ctl(f, "LstFile"), ListBox).Items.Cast(Of String))
        ' Tiles are named by position number and take their bounds from the ini; tile 2 falls back
        ' to Sansimage.jpg, and no tile 3 exists.
        Assert.Equal(New Rectangle(240, 120, 160, 100), Ctl(f, "1").Bounds)
        Assert.Equal(New Rectangle(420, 120, 160, 100), Ctl(f, "2").Bounds)
        Assert.NotNull(Ctl(f, "2").BackgroundImage)      ' Sansimage.jpg
        Assert.Empty(f.Controls.Find("3", False))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub Clic_sur_une_tuile_lance_son_programme()
        If SurSuite(2, NameOf(Clic_sur_une_tuile_lance_son_programme)) Then Return
        Dim f As Plateforme.Form1 = Lance()
        Souris(Ctl(f, "2"), MouseButtons.Left)
        ' Polls for up to 50 × 100 ms = 5 seconds for the script to write its line.
        For i As Integer = 1 To 50
            If File.Exists(Lances) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal({"Triathlon"}, File.ReadAllLines(Lances))
    End Sub

    <Fact>
    Public Sub Tuiles_en_trop_placees_en_colonne_et_ecrites_dans_l_ini()
        If SurSuite(9, NameOf(Tuiles_en_trop_placees_en_colonne_et_ecrites_dans_l_ini)) Then Return
        Dim ini As String = Path.Combine(Application.StartupPath, "ini", "Plateforme.ini")
        Dim f As Plateforme.Form1 = Lance()
        ' Tiles beyond the seven in the ini are stacked in a column at x 20, 100 pixels apart, and
        ' none of them may overlap tiles 1 to 7.
        Assert.Equal(New Point(20, 200), Ctl(f, "8").Location)
        Assert.Equal(New Point(20, 300), Ctl(f, "9").Location)
        Assert.DoesNotContain(Enumerable.Range(1, 7), Function(i) {"8", "9"}.Any(Function(n) Ctl(f, n).Bounds.IntersectsWith(Ctl(f, i.ToString).Bounds)))
        Dim lignes As String() = File.ReadAllLines(ini)
        ' The new lines must come right after Locationi7. If that line were missing, IndexOf would
        ' return -1, apres7 would become 0, and the comparison would fail.
        Dim apres7 As Integer = Array.IndexOf(lignes, "Locationi7 = 600,240;7") + 1
        Assert.Equal({"Locationi8 = 20,200;8", "Locationi9 = 20,300;9"}, lignes.Skip(apres7).Take(2))
        ' Au lancement suivant, les places sont lues dans l'ini et rien n'est réécrit.
        Dim g As Plateforme.Form1 = Lance()
        ' The second form reads tile 9's place from the ini, and the file must be unchanged byte
        ' for byte.
        Assert.Equal(New Point(20, 300), Ctl(g, "9").Location)
        Assert.Equal(lignes, File.ReadAllLines(ini))
    End Sub

    <Fact>
    Public Sub Quitter_ferme_le_lanceur()
        If SurSuite(2, NameOf(Quitter_ferme_le_lanceur)) Then Return
        Dim f As Plateforme.Form1 = Lance()
        AttendFin(Sub() Clic(Ctl(f, "ImgQuit")))
    End Sub
End Class
