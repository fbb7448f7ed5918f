' Le compteur de carambole en démonstration (clé du premier lancement de SetUpCpt), avec les
' dispositions livrées (Ini\Compteur2J.ini et Ini\Compteur3J.ini) : DELAI 3, MODEEVOLUTION 2,
' moyennes à deux décimales, échauffements de 300, 600 et 900 secondes.
Public Class CaramboleTests
    ''' <summary>Lance le compteur et passe (ImgIni) à la disposition à deux ou trois joueurs.</summary>
    Private Function Lance(joueurs As Integer) As Compteur.Form1
        ' CleDeDemonstration deletes CleCompteur.bin beside the exe and shows SetUpCpt's form so
        ' that the first-launch key is written again, so it must run before Form1 is created for
        ' the counter to start in demonstration.
        CleDeDemonstration()
        Dim f As New Compteur.Form1
        f.Show()
        ' A visible LblScore2 marks the three-player layout, so ImgIni is clicked only when the
        ' current layout differs from the one asked for, whichever layout the form opens in.
        If Ctl(f, "LblScore2").Visible <> (joueurs = 3) Then Clic(Ctl(f, "ImgIni"))
        Assert.Equal(joueurs = 3, Ctl(f, "LblScore2").Visible)
        Return f
    End Function

    ''' <summary>Le joueur au jeu, celui dont la barre est visible.</summary>
    Private Function AuJeu(f As Form) As Integer
        ' Returns the first player, 1 to 3, whose LblScorecadre bar is visible; First throws when
        ' no bar is shown.
        Return Enumerable.Range(1, 3).First(Function(j) Ctl(f, "LblScorecadre" & j).Visible)
    End Function

    <Fact>
    Public Sub Taper_une_serie_et_valider_compte_score_reprise_moyenne_et_meilleure_serie()
        ' In the xUnit process Relance replays this test in a mono child process and returns True,
        ' so the body stops here; in the child it returns False and the body runs.
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance(3)
        ' Each character goes through the form's OnKeyPress, and digits build the pending series
        ' shown in LblSer.
        Tape(f, "12")
        Assert.Equal("12", Texte(f, "LblSer"))
        ' "E" is Enter: player 1 gets score 12 over 1 inning, so the average is 12 / 1 = 12,00
        ' with a comma as decimal separator, and the best series is 12.
        Tape(f, "E")
        Assert.Equal("12", Texte(f, "LblScore1"))
        Assert.Equal("1", Texte(f, "LblNbReprises"))
        Assert.Equal("12,00", Texte(f, "LblMoyenne1"))
        Assert.Equal("12", Texte(f, "LblSerie1"))
        Assert.Equal(2, AuJeu(f))
        Tape(f, "3")
        ' ImgValide validates the pending series like Enter.
        Clic(Ctl(f, "ImgValide"))
        Assert.Equal("3", Texte(f, "LblScore2"))
        Assert.Equal("1", Texte(f, "LblNbReprises"))   ' les reprises se comptent au joueur 1
        Assert.Equal(3, AuJeu(f))
        Tape(f, "4")                                     ' validée seule après DELAI secondes
        ' The test runs on the form's thread, so DoEvents inside the polled condition is what lets
        ' the form's timer fire; Attend polls for up to 5 seconds, enough for the 3-second DELAI.
        Assert.True(Attend(Function()
                               Application.DoEvents()
                               Return Texte(f, "LblScore3") = "4"
                           End Function))
        Assert.Equal(1, AuJeu(f))
        ' Player 1's second inning: 12 + 2 = 14 over 2 innings gives 7,00, and 2 does not beat the
        ' best series of 12.
        Tape(f, "2E")
        Assert.Equal("14", Texte(f, "LblScore1"))
        Assert.Equal("7,00", Texte(f, "LblMoyenne1"))
        Assert.Equal("12", Texte(f, "LblSerie1"))
    End Sub

    <Fact>
    Public Sub A_deux_joueurs_la_main_passe_de_1_a_3()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance(2)
        ' Champ reads the private field by reflection and returns an Object, hence CInt.
        Assert.Equal(2, CInt(Champ(f, "NbJoueurs")))
        Assert.False(Ctl(f, "InfoTitre2").Visible)
        Tape(f, "5E")
        ' In the two-player layout player 2 is hidden and the turn goes from 1 to 3, then back to
        ' 1.
        Assert.Equal(3, AuJeu(f))
        Tape(f, "E")
        Assert.Equal(1, AuJeu(f))
    End Sub

    <Fact>
    Public Sub A_trois_joueurs_le_joueur_2_est_montre_et_nomme()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance(3)
        Assert.Equal(3, CInt(Champ(f, "NbJoueurs")))
        Assert.True(Ctl(f, "InfoTitre2").Visible)
        ' ImgClavier opens name entry, which shows the three-player layout's player-2 box as well;
        ' the second click closes it again.
        Clic(Ctl(f, "ImgClavier"))
        Assert.True(Ctl(f, "LblTitre2").Visible)
        Clic(Ctl(f, "ImgClavier"))
    End Sub

    <Fact>
    Public Sub Plus_et_moins_un_comptent_la_serie_et_le_score_suit()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance(2)
        ' Key presses and buttons move the series: + + - gives 1, ImgPlus 2, ImgPlusEncours 3,
        ' ImgMoinsEncours 2; the total already shows 2 before validation.
        Tape(f, "++-")
        Clic(Ctl(f, "ImgPlus"))
        Clic(Ctl(f, "ImgPlusEncours"))
        Clic(Ctl(f, "ImgMoinsEncours"))
        Assert.Equal("2", Texte(f, "LblSer"))
        Assert.Equal("2", Texte(f, "LblScore1"))
        ' ImgMoins brings the series to 1, the first "-" to 0, and the second "-" leaves it at 0.
        Clic(Ctl(f, "ImgMoins"))
        Tape(f, "--E")                                   ' la série ne descend pas sous 0
        Assert.Equal("0", Texte(f, "LblScore1"))
        Assert.Equal(3, AuJeu(f))
        Tape(f, "+++E")
        Assert.Equal("3", Texte(f, "LblScore3"))
        Assert.Equal("3", Texte(f, "LblSerie3"))
    End Sub

    <Fact>
    Public Sub Un_clic_sur_un_score_choisit_le_joueur()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance(3)
        ' Souris raises MouseDown at (5, 5); a left button on a score gives the turn to that
        ' player.
        Souris(Ctl(f, "LblScore3"), MouseButtons.Left)
        Assert.Equal(3, AuJeu(f))
        Tape(f, "4E")
        Assert.Equal("4", Texte(f, "LblScore3"))
        Assert.Equal(1, AuJeu(f))
    End Sub

    <Fact>
    Public Sub Modifier_un_score_total_garde_la_meilleure_serie()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance(2)
        ' The turns go 1, 3, 1, so player 1 has 2 innings: 5 and 0.
        Tape(f, "5EEE")                                  ' séries 5 puis 0 du joueur 1
        ' A right click opens ScoreModif with the current total and starts the osk on-screen
        ' keyboard.
        Souris(Ctl(f, "LblScore1"), MouseButtons.Right)
        Assert.True(Ctl(f, "ScoreModif").Visible)
        Assert.Equal("5", Texte(f, "ScoreModif"))
        Assert.True(Attend(Function() Process.GetProcessesByName("osk").Length = 1))
        Ctl(f, "ScoreModif").Text = "7"
        ' Clicking ImgClavier applies the typed total, hides the box and closes osk.
        Clic(Ctl(f, "ImgClavier"))
        Assert.False(Ctl(f, "ScoreModif").Visible)
        Assert.Empty(Process.GetProcessesByName("osk"))
        Assert.Equal("7", Texte(f, "LblScore1"))
        Assert.Equal("5", Texte(f, "LblSerie1"))
        ' 7 over 2 innings gives 3,50; the best series stays 5.
        Assert.Equal("3,50", Texte(f, "LblMoyenne1"))
        Souris(Ctl(f, "LblScore1"), MouseButtons.Right)   ' la dernière série devient la meilleure
        Ctl(f, "ScoreModif").Text = "15"
        Clic(Ctl(f, "ImgClavier"))
        ' The last series becomes 15 minus the 5 scored before it, which is 10 and beats the best
        ' of 5.
        Assert.Equal("10", Texte(f, "LblSerie1"))
        ' Player 3 passes with E, then player 1 scores 1 on top of the edited 15, which gives 16.
        Tape(f, "E1E")                                   ' le total modifié sert de départ
        Assert.Equal("16", Texte(f, "LblScore1"))
        Souris(Ctl(f, "LblScore1"), MouseButtons.Right)   ' une case vidée vaut 0
        Ctl(f, "ScoreModif").Text = ""
        Clic(Ctl(f, "ImgClavier"))
        Assert.Equal("0", Texte(f, "LblScore1"))
    End Sub

    <Fact>
    Public Sub Une_serie_au_plus_qui_atteint_1000_laisse_le_score()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance(2)
        Souris(Ctl(f, "LblScore1"), MouseButtons.Right)
        Ctl(f, "ScoreModif").Text = "998"
        Clic(Ctl(f, "ImgClavier"))
        ' 998 + 2 reaches 1000, so this series is not added to the score.
        Tape(f, "++E")
        Assert.Equal("998", Texte(f, "LblScore1"))
    End Sub

    <Fact>
    Public Sub Une_ligne_sans_espace_avant_le_signe_egal_s_applique()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance(2)
        Dim ini As String = Path.Combine(Path.GetTempPath, "Compteur008.ini")
        File.WriteAllLines(ini, {"[InfoTitre1]", "TEXT=Paul"})
        ' TxtFile is read through the type, so this sets the file that Read_pool reads; Appel
        ' calls the private method by reflection.
        Compteur.Form1.TxtFile = ini
        Appel(f, "Read_pool")
        Assert.Equal("Paul", Texte(f, "InfoTitre1"))
    End Sub

    <Fact>
    Public Sub Plus_et_moins_un_sur_n_importe_quel_score_et_sur_les_reprises()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance(3)
        ' These buttons change player 3's total directly; two decrements from 1 stop at 0.
        Clic(Ctl(f, "ImgPlusScore3"))
        Assert.Equal("1", Texte(f, "LblScore3"))
        Clic(Ctl(f, "ImgMoinsScore3"))
        Clic(Ctl(f, "ImgMoinsScore3"))
        Assert.Equal("0", Texte(f, "LblScore3"))
        Tape(f, "6E")
        ' ImgPlusRep adds an inning: 6 over 2 gives 3,00; after two decrements the count stays at
        ' 1, and 6 over 1 gives 6,00.
        Clic(Ctl(f, "ImgPlusRep"))
        Assert.Equal("2", Texte(f, "LblNbReprises"))
        Assert.Equal("3,00", Texte(f, "LblMoyenne1"))
        Clic(Ctl(f, "ImgMoinRep"))
        Clic(Ctl(f, "ImgMoinRep"))
        Assert.Equal("1", Texte(f, "LblNbReprises"))
        Assert.Equal("6,00", Texte(f, "LblMoyenne1"))
    End Sub

    <Fact>
    Public Sub Les_compteurs_de_sets_montent_et_descendent()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance(2)
        ' A left click adds a set and a right click removes one; at zero the label shows "SET"
        ' again.
        Souris(Ctl(f, "LblSet1"), MouseButtons.Left)
        Souris(Ctl(f, "LblSet1"), MouseButtons.Left)
        Assert.Equal("2", Texte(f, "LblSet1"))
        Souris(Ctl(f, "LblSet1"), MouseButtons.Right)
        Souris(Ctl(f, "LblSet1"), MouseButtons.Right)
        Assert.Equal("SET", Texte(f, "LblSet1"))
    End Sub

    <Fact>
    Public Sub Un_clic_droit_sur_une_moyenne_passe_de_2_a_3_decimales()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance(2)
        Tape(f, "7E")
        ' A right click on any average switches all averages to three decimals; 5E3E then gives
        ' player 1 7 + 3 = 10 over 2 innings, which is 5,000, and a second right click returns to
        ' two decimals.
        Souris(Ctl(f, "LblMoyenne3"), MouseButtons.Right)
        Assert.Equal("7,000", Texte(f, "LblMoyenne1"))
        Tape(f, "5E3E")
        Assert.Equal("5,000", Texte(f, "LblMoyenne1"))
        Souris(Ctl(f, "LblMoyenne1"), MouseButtons.Right)
        Assert.Equal("5,00", Texte(f, "LblMoyenne1"))
    End Sub

    <Fact>
    Public Sub Saisir_les_noms_au_clavier_et_depuis_la_liste()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance(2)
        Clic(Ctl(f, "ImgRotation"))                      ' les joueurs 1 et 3 échangent leurs noms
        Assert.Equal("Joueur 3", Texte(f, "InfoTitre1"))
        ' ImgNoms shows the CboNoms list; the selected name goes to the title clicked next, and a
        ' second click hides the list.
        Clic(Ctl(f, "ImgNoms"))
        Dim liste As ComboBox = CType(Ctl(f, "CboNoms"), ComboBox)
        Assert.True(liste.Visible)
        liste.SelectedIndex = liste.Items.IndexOf("Luc Martin")
        Souris(Ctl(f, "InfoTitre3"), MouseButtons.Left)
        Assert.Equal("Luc Martin", Texte(f, "InfoTitre3"))
        Clic(Ctl(f, "ImgNoms"))
        Souris(Ctl(f, "InfoTitre1"), MouseButtons.Right)   ' ouvre la saisie, comme ImgClavier
        Assert.True(Ctl(f, "LblTitre1").Visible)
        Assert.False(Ctl(f, "InfoTitre1").Visible)
        Assert.True(Attend(Function() Process.GetProcessesByName("osk").Length = 1))
        ' Text typed in the entry boxes is copied to the titles at once, before the entry is
        ' closed.
        Ctl(f, "LblTitre1").Text &= "X"
        Ctl(f, "LblTitre3").Text &= "X"
        Assert.Equal("Joueur 3X", Texte(f, "InfoTitre1"))
        Assert.Equal("Luc MartinX", Texte(f, "InfoTitre3"))
        Clic(Ctl(f, "ImgClavier"))
        Assert.True(Ctl(f, "InfoTitre1").Visible)
        Assert.Empty(Process.GetProcessesByName("osk"))
    End Sub

    <Fact>
    Public Sub Drapeaux_des_joueurs_1_et_3_et_inversion_avant_la_premiere_reprise()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance(2)
        Dim drapeaux As ComboBox = CType(Ctl(f, "CboFlag"), ComboBox)
        ' ImgPlusPlus opens the flag list for player 1; choosing an entry hides the list and sets
        ' the button's BackgroundImage.
        Clic(Ctl(f, "ImgPlusPlus"))
        Assert.True(drapeaux.Visible)
        drapeaux.SelectedIndex = drapeaux.Items.IndexOf("France.png")
        Assert.False(drapeaux.Visible)
        Dim france As Image = Ctl(f, "ImgPlusPlus").BackgroundImage
        Assert.NotNull(france)
        Clic(Ctl(f, "ImgPlusDeux"))
        drapeaux.SelectedIndex = drapeaux.Items.IndexOf("Suisse.png")
        ' Before the first inning a rotation swaps names and flags, and Assert.Same checks that
        ' the same Image instance moved to ImgPlusDeux.
        Clic(Ctl(f, "ImgRotation"))
        Assert.Same(france, Ctl(f, "ImgPlusDeux").BackgroundImage)
        Assert.Equal("Joueur 3", Texte(f, "InfoTitre1"))
        Tape(f, "1E")
        ' Once an inning has been played, the rotation leaves the names unchanged.
        Clic(Ctl(f, "ImgRotation"))                      ' la partie a commencé
        Assert.Equal("Joueur 3", Texte(f, "InfoTitre1"))
    End Sub

    <Fact>
    Public Sub L_echauffement_decompte_la_duree_choisie()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance(2)
        ' Clicking LblTemps moves the warm-up from 300 to 600 seconds, shown on the timer as 10 :
        ' 00.
        Clic(Ctl(f, "LblTemps"))
        Assert.Equal("600", Texte(f, "LblTemps"))
        Clic(Ctl(f, "ImgChrono"))
        Assert.True(Ctl(f, "LblTimer").Visible)
        Assert.Equal("10 : 00", Texte(f, "LblTimer"))
        ' Tic calls Timer1_Tick directly, one second per call.
        Tic(f, "Timer1")
        Assert.Equal("9 : 59", Texte(f, "LblTimer"))
        Tape(f, "5E")                                    ' les touches attendent la fin
        Assert.Equal("0", Texte(f, "LblScore1"))
        Clic(Ctl(f, "ImgRazChrono"))
        Assert.Equal("10 : 00", Texte(f, "LblTimer"))
        Clic(Ctl(f, "ImgChrono"))
        Assert.False(Ctl(f, "LblTimer").Visible)
    End Sub

    <Fact>
    Public Sub ImgIni_change_de_disposition_et_Nouveau_remet_a_zero()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance(2)
        Tape(f, "8E")
        ' Changing the layout also resets the scores.
        Clic(Ctl(f, "ImgIni"))
        Assert.True(Ctl(f, "LblScore2").Visible)
        Assert.Equal("0", Texte(f, "LblScore1"))
        Tape(f, "8E")
        ' ImgInit resets scores and innings, keeps the three-player layout and gives the turn back
        ' to player 1.
        Clic(Ctl(f, "ImgInit"))
        Assert.Equal("0", Texte(f, "LblScore1"))
        Assert.Equal("0", Texte(f, "LblNbReprises"))
        Assert.True(Ctl(f, "LblScore2").Visible)
        Assert.Equal(1, AuJeu(f))
    End Sub

    <Fact>
    Public Sub Trois_zeros_remettent_les_scores_en_gardant_noms_sets_et_drapeaux()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance(2)
        Clic(Ctl(f, "ImgRotation"))
        Dim drapeaux As ComboBox = CType(Ctl(f, "CboFlag"), ComboBox)
        Clic(Ctl(f, "ImgPlusDeux"))
        drapeaux.SelectedIndex = drapeaux.Items.IndexOf("Suisse.png")
        Dim suisse As Image = Ctl(f, "ImgPlusDeux").BackgroundImage
        Souris(Ctl(f, "LblSet1"), MouseButtons.Left)
        ' A 0 with no pending series counts toward the reset; Timer5_Tick is one second passing,
        ' after which the count starts over.
        Tape(f, "8E0")
        Tic(f, "Timer5")                             ' une seconde : le compte repart
        Tape(f, "00")
        Assert.Equal("8", Texte(f, "LblScore1"))
        ' The third 0 in a row resets scores and innings, while names, sets and flags stay.
        Tape(f, "0")
        Assert.Equal("0", Texte(f, "LblScore1"))
        Assert.Equal("0", Texte(f, "LblNbReprises"))
        Assert.Equal("Joueur 3", Texte(f, "InfoTitre1"))
        Assert.Equal("1", Texte(f, "LblSet1"))
        Assert.Same(suisse, Ctl(f, "ImgPlusDeux").BackgroundImage)
        Tape(f, "10E")                                   ' dans une série, 0 est un chiffre
        Assert.Equal("10", Texte(f, "LblScore1"))
    End Sub

    <Fact>
    Public Sub Trois_barres_obliques_remettent_a_zero_et_arretent_la_machine()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance(2)
        Dim avant As Integer = Arrets.Length
        Tape(f, "8E//")
        Assert.Equal(avant, Arrets.Length)
        Tape(f, "/")
        ' The log is written by another process, so it is polled; the third slash passes "-s -f -t
        ' 3" and resets the score.
        Assert.True(Attend(Function() Arrets.Length = avant + 1))
        Assert.Equal("-s -f -t 3", Arrets.Last)
        Assert.Equal("0", Texte(f, "LblScore1"))
    End Sub

    <Fact>
    Public Sub Nouveau_tient_quand_d_autres_processus_finissent()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance(2)
        Dim fin As Boolean
        ' The thread keeps starting and waiting for "true" processes so that other processes end
        ' while ImgInit runs; fin stops the loop and Join waits for it.
        Dim autres As New Threading.Thread(Sub()
                                               While Not fin
                                                   Process.Start("true").WaitForExit()
                                               End While
                                           End Sub)
        autres.Start()
        Try
            For i As Integer = 1 To 100
                Clic(Ctl(f, "ImgInit"))                  ' ferme le clavier visuel
            Next
        Finally
            fin = True
            autres.Join()
        End Try
    End Sub

    <Fact>
    Public Sub Quitter_ferme_le_compteur()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance(2)
        ' ImgQuit must leave the form disposed.
        Clic(Ctl(f, "ImgQuit"))
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub La_demonstration_repart_apres_six_reprises()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance(2)
        ' Innings count at player 1, so the 11 alternating validations give player 1 six innings
        ' and no message.
        For i As Integer = 1 To 11
            Tape(f, "1E")
        Next
        Assert.Empty(Messages)
        Assert.Equal("6", Texte(f, "LblNbReprises"))
        ' The twelfth validation ends the trial: the Aide timer closes the "Fin de l'essai"
        ' MessageBox and logs its text, and the game restarts from zero.
        Tape(f, "1E")
        Assert.Equal({"Fin de l'essai"}, Messages)
        Assert.Equal("0", Texte(f, "LblNbReprises"))
        Assert.Equal("0", Texte(f, "LblScore1"))
    End Sub
End Class
