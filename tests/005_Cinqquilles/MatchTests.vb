' Les cinq quilles en démonstration (clé du premier lancement de SetUpCpt), avec les fichiers livrés :
' sets de 11 points par défaut, clavier standard.
Public Class MatchTests
    ''' <summary>
    ''' Installs the demonstration key before the form is built, so each test starts a new match
    ''' with a target of 11 points.
    ''' </summary>
    Private Function Lance() As Cinqquilles.Form1
        CleDeDemonstration()
        Dim f As New Cinqquilles.Form1
        f.Show()
        Return f
    End Function

    ''' <summary>Touches du clavier standard, nommées ligne puis colonne (51 = « 1 », 54 = OK).</summary>
    Private Sub Standard(f As Form, ParamArray touches() As String)
        ' Each name is looked up inside PnlClavierSTD and clicked, in the order given.
        For Each t As String In touches
            Clic(Ctl(Ctl(f, "PnlClavierSTD"), t))
        Next
    End Sub

    ''' <summary>Touches du clavier spécial (1 à 16 les valeurs, 17 moins, 18 effacer, 19 joueur, 20 OK).</summary>
    Private Sub Special(f As Form, ParamArray touches() As String)
        ' The special keypad is taken as the first TableLayoutPanel placed directly on the form,
        ' and its buttons are found by number.
        For Each t As String In touches
            Clic(Ctl(f.Controls.OfType(Of TableLayoutPanel).First, t))
        Next
    End Sub

    <Fact>
    Public Sub Saisir_et_valider_une_serie_au_clavier_et_aux_deux_paves()
        If Relance() Then Return
        Dim f As Cinqquilles.Form1 = Lance()
        ' A typed digit waits in LblEncours; E adds it to the active player's score and clears the
        ' pending series.
        Tape(f, "7")
        Assert.Equal("7", Texte(f, "LblEncours"))
        Tape(f, "E")
        Assert.Equal("7", Texte(f, "LblScore1"))
        Assert.Equal("", Texte(f, "LblEncours"))
        ' Standard "1" then OK adds 1, giving 8; Special 2 then OK adds 2, giving 10, so all three
        ' input paths add onto the same score.
        Standard(f, "51", "54")
        Assert.Equal("8", Texte(f, "LblScore1"))
        Special(f, "2", "20")
        Assert.Equal("10", Texte(f, "LblScore1"))
    End Sub

    <Fact>
    Public Sub La_serie_se_valide_seule_apres_Delai_secondes()
        If Relance() Then Return
        Dim f As Cinqquilles.Form1 = Lance()
        Tape(f, "3")
        ' Two ticks are not enough, and the score still shows its starting "00"; the third tick
        ' validates the pending 3.
        Tic(f, "Timer1") : Tic(f, "Timer1")
        Assert.Equal("00", Texte(f, "LblScore1"))
        Tic(f, "Timer1")
        Assert.Equal("3", Texte(f, "LblScore1"))
    End Sub

    <Fact>
    Public Sub Une_serie_negative_retire_des_points_sans_passer_sous_zero()
        If Relance() Then Return
        Dim f As Cinqquilles.Form1 = Lance()
        ' After 7 is validated, the minus sign makes the next series negative, and the pending
        ' series turns red.
        Tape(f, "7E-")
        Assert.Equal(Color.FromArgb(255, 0, 0), Ctl(f, "LblEncours").ForeColor)
        ' 7 - 3 = 4.
        Tape(f, "3E")
        Assert.Equal("4", Texte(f, "LblScore1"))
        ' 4 - 5 would be below zero, so the score stops at 0.
        Standard(f, "24", "42", "54")                ' moins, 5, OK
        Assert.Equal("0", Texte(f, "LblScore1"))
    End Sub

    <Fact>
    Public Sub Effacer_la_saisie_repart_d_une_serie_vide()
        If Relance() Then Return
        Dim f As Cinqquilles.Form1 = Lance()
        ' The automatic validation timer is read through the form's private field so its Enabled
        ' state can be checked.
        Dim attente As Timer = CType(Champ(f, "_Timer1"), Timer)
        Tape(f, "12")
        ' Standard key 21 clears the pending 12 and shows "0", and it also stops the timer, so
        ' nothing gets validated behind the user's back.
        Standard(f, "21")
        Assert.Equal("0", Texte(f, "LblEncours"))
        Assert.False(attente.Enabled)                ' rien ne se valide seul
        Tape(f, "3E")
        Assert.Equal("3", Texte(f, "LblScore1"))
        ' On the special keypad, 18 clears the pending 1 in the same way, so only the 2 that
        ' follows is added: 3 + 2 = 5.
        Special(f, "1", "18")
        Assert.False(attente.Enabled)
        Special(f, "2", "20")
        Assert.Equal("5", Texte(f, "LblScore1"))
    End Sub

    <Fact>
    Public Sub Sans_photo_pour_Personne_le_tableau_s_ouvre()
        If Relance() Then Return
        ' With Personne.jpg removed, the form must still open and show the name.
        SansFichier(Path.Combine("Joueurs", "Personne.jpg"), Sub() Assert.Equal("Personne", Texte(Lance(), "LblNom1")))
    End Sub

    <Fact>
    Public Sub Changer_de_joueur()
        If Relance() Then Return
        Dim f As Cinqquilles.Form1 = Lance()
        ' Typing * hands the turn to player 2, shown by ImgJaune.
        Tape(f, "*")
        Assert.True(Ctl(f, "ImgJaune").Visible)
        Tape(f, "4E")
        Assert.Equal("4", Texte(f, "LblScore2"))
        ' Clicking player 1's score, standard key 23 and special key 19 each switch the active
        ' player.
        Clic(Ctl(f, "LblScore1"))
        Assert.True(Ctl(f, "ImgBlanc").Visible)
        Standard(f, "23")
        Assert.True(Ctl(f, "ImgJaune").Visible)
        Special(f, "19")
        Assert.True(Ctl(f, "ImgBlanc").Visible)
    End Sub

    <Fact>
    Public Sub Atteindre_la_cible_propose_de_valider_le_set()
        If Relance() Then Return
        Dim f As Cinqquilles.Form1 = Lance()
        ' Player 2 scores 4, player 1 scores 7, and 4 more is left pending for player 1; 7 + 4 =
        ' 11 reaches the target.
        Tape(f, "*4E*7E4")
        ' The queued No answers the question that the next validation raises, so the score stays
        ' at 11 and no set is awarded.
        Reponses.Enqueue(DialogResult.No)
        Tape(f, "E")
        Assert.Equal({"Peut-on valider le Set"}, Messages)
        Assert.Equal("11", Texte(f, "LblScore1"))
        Assert.Equal("0", Texte(f, "LblSetga1"))
        Reponses.Enqueue(DialogResult.Yes)
        Tape(f, "E")                                  ' une série vide revalide le score
        ' In PnlScores the set cells "10" and "20" keep the final scores of the set, 11 and 4,
        ' while the running scores and the average start again.
        Assert.Equal("11", Texte(Ctl(f, "PnlScores"), "10"))
        Assert.Equal("4", Texte(Ctl(f, "PnlScores"), "20"))
        Assert.Equal("1", Texte(f, "LblSetga1"))
        Assert.Equal("00", Texte(f, "LblScore1"))
        Assert.Equal("00", Texte(f, "LblScore2"))
        Assert.Equal("0,000", Texte(f, "LblMoy1"))
        Assert.True(Ctl(f, "LblFinPartie").Visible)   ' un seul set
    End Sub

    <Fact>
    Public Sub Le_match_finit_apres_tous_les_sets_et_tous_les_claviers_s_arretent()
        If Relance() Then Return
        Dim f As Cinqquilles.Form1 = Lance()
        ' Index 1 of CboNbSet makes this a three-set match, so two sets for player 1 and one for
        ' player 2 end it.
        CType(Ctl(f, "CboNbSet"), ComboBox).SelectedIndex = 1
        For Each gagnant As String In {"", "*", ""}   ' joueur 1, joueur 2, joueur 1
            Reponses.Enqueue(DialogResult.Yes)
            ' Each set is 9 + 2 = 11 for the player making the run; for player 2 the run is
            ' prefixed with *.
            Tape(f, gagnant & "9E2E")
            ' A further * makes player 1 the active player again for the third set.
            If gagnant = "*" Then Tape(f, "*")
        Next
        Assert.Equal("2", Texte(f, "LblSetga1"))
        Assert.Equal("1", Texte(f, "LblSetga2"))
        Assert.True(Ctl(f, "LblFinPartie").Visible)
        Assert.Equal("FIN DE LA PARTIE", Texte(f, "LblFinPartie"))
        ' After the end of the match, input from the physical keys, the standard keypad and the
        ' special keypad is all ignored.
        Tape(f, "5")
        Standard(f, "42")
        Special(f, "5", "20")
        Assert.Equal("", Texte(f, "LblEncours"))
        Assert.Equal("00", Texte(f, "LblScore1"))
    End Sub

    <Fact>
    Public Sub EvolScore_borne_a_zero_et_a_la_cible_et_calcule_les_moyennes()
        If Relance() Then Return
        Dim f As Cinqquilles.Form1 = Lance()
        Tape(f, "7E*4E")
        ' Each average is the player's score divided by the opponent's: 7 / 4 = 1,750 and 4 / 7 =
        ' 0,571.
        Assert.Equal("1,750", Texte(f, "LblMoy1"))
        Assert.Equal("0,571", Texte(f, "LblMoy2"))
        ' Player 2 is still active, and 4 - 9 is held at 0.
        Tape(f, "-9E")
        Assert.Equal("0", Texte(f, "LblScore2"))
        Tape(f, "*8")
        Reponses.Enqueue(DialogResult.No)
        Tape(f, "E")                                  ' 7 + 8 s'arrête à la cible 11
        Assert.Equal("11", Texte(f, "LblScore1"))
        Assert.Equal({"Peut-on valider le Set"}, Messages)
        ' Player 2 goes from 0 to 9, which is below 11, so no further message appears.
        Tape(f, "*9E")                                ' sous la cible, pas de question
        Assert.Single(Messages)
        Reponses.Enqueue(DialogResult.Yes)
        Tape(f, "2E")                                 ' le joueur 2 atteint la cible
        ' 9 + 2 = 11 for player 2, and with Yes the set goes to player 2.
        Assert.Equal("0", Texte(f, "LblSetga1"))
        Assert.Equal("1", Texte(f, "LblSetga2"))
    End Sub

    <Fact>
    Public Sub Trois_zeros_sur_une_saisie_vide_remettent_les_scores_a_zero()
        If Relance() Then Return
        Dim f As Cinqquilles.Form1 = Lance()
        ' The two zeros typed on an empty series are counted, not taken as a series, so the score
        ' is untouched.
        Tape(f, "7E*4E00")
        Assert.Equal("7", Texte(f, "LblScore1"))
        ' The third zero resets both scores and averages.
        Tape(f, "0")
        Assert.Equal("00", Texte(f, "LblScore1"))
        Assert.Equal("00", Texte(f, "LblScore2"))
        Assert.Equal("0,000", Texte(f, "LblMoy1"))
        Tape(f, "10E")                                ' dans une série, 0 est un chiffre
        Assert.Equal("10", Texte(f, "LblScore2"))
    End Sub

    <Fact>
    Public Sub Zeros_barres_obliques_et_secondes_partagent_un_compteur()
        If Relance() Then Return
        Dim f As Cinqquilles.Form1 = Lance()
        Dim avant As Integer = Arrets.Length
        ' The tick makes the first zero stale, so the count starts over.
        Tape(f, "0") : Tic(f, "Timer5")              ' oublié après une seconde
        ' A zero and a slash count together; two presses are not enough.
        Tape(f, "0/")
        Assert.Equal(avant, Arrets.Length)
        ' The third press within the second triggers the stop request.
        Tape(f, "/")
        Assert.True(Attend(Function() Arrets.Length = avant + 1))
        Assert.Equal("-s -t 3", Arrets.Last)
        ' The slash after the validation is made stale by the tick, so the lone zero that follows
        ' changes nothing.
        Tape(f, "7E/")
        Tic(f, "Timer5")
        Tape(f, "0")
        Assert.Equal("7", Texte(f, "LblScore1"))
        ' With the previous zero these make three zeros, which reset the scores.
        Tape(f, "00")
        Assert.Equal("00", Texte(f, "LblScore1"))
    End Sub

    <Fact>
    Public Sub Reglages_sets_points_echauffement_joueurs_et_clavier()
        If Relance() Then Return
        Dim f As Cinqquilles.Form1 = Lance()
        Clic(Ctl(f, "ImgParam"))
        Assert.True(Ctl(f, "PnlParam").Visible)
        ' Index 2 of CboNbSet gives five set cells per player, so cell "14" exists.
        CType(Ctl(f, "CboNbSet"), ComboBox).SelectedIndex = 2
        Assert.Single(Ctl(f, "PnlScores").Controls.Find("14", False))     ' cinq cases par joueur
        ' Index 1 of CboNbPoin sets the distance to 15 points, and index 1 of CboTemps sets the
        ' warm-up field to 600.
        CType(Ctl(f, "CboNbPoin"), ComboBox).SelectedIndex = 1
        Assert.Equal("15", Texte(f, "LblDistance"))
        CType(Ctl(f, "CboTemps"), ComboBox).SelectedIndex = 1
        Assert.Equal(600, CInt(Champ(f, "TanEchauff")))
        Dim j1 As ComboBox = CType(Ctl(f, "CboNomJ1"), ComboBox)
        ' The list holds the name in capitals, while the label shows it in title case; the flag is
        ' checked by sampling one pixel.
        j1.SelectedIndex = j1.Items.IndexOf("LUC MARTIN")
        Assert.Equal("Luc Martin", Texte(f, "LblNom1"))
        Assert.Equal(Color.FromArgb(16, 16, 16), CType(Ctl(f, "PictFlag1").BackgroundImage, Bitmap).GetPixel(5, 25))
        ' After the keypad choice is switched, ImgClav shows the special keypad and not the
        ' standard one.
        Clic(Ctl(f, "BtnChxClav"))
        Assert.Equal("Clavier standard", Texte(f, "BtnChxClav"))
        Clic(Ctl(f, "ImgParam"))
        Assert.False(Ctl(f, "PnlParam").Visible)
        Clic(Ctl(f, "ImgClav"))
        Assert.True(f.Controls.OfType(Of TableLayoutPanel).First.Visible)
        Assert.False(Ctl(f, "PnlClavierSTD").Visible)
    End Sub

    <Fact>
    Public Sub Le_clavier_standard_se_montre_et_se_cache()
        If Relance() Then Return
        Dim f As Cinqquilles.Form1 = Lance()
        ' With the default choice, ImgClav shows and hides the standard keypad.
        Clic(Ctl(f, "ImgClav"))
        Assert.True(Ctl(f, "PnlClavierSTD").Visible)
        Clic(Ctl(f, "ImgClav"))
        Assert.False(Ctl(f, "PnlClavierSTD").Visible)
    End Sub

    <Fact>
    Public Sub Le_chrono_d_echauffement_decompte_et_repart()
        If Relance() Then Return
        Dim f As Cinqquilles.Form1 = Lance()
        Clic(Ctl(f, "ImgChrono"))
        Assert.True(Ctl(f, "LblTimer").Visible)
        ' Two ticks take the warm-up from 5 : 00 to 4 : 58; after ImgRazChrono resets it, one tick
        ' gives 4 : 59.
        Tic(f, "Timer1") : Tic(f, "Timer1")
        Assert.Equal("4 : 58", Texte(f, "LblTimer"))
        Clic(Ctl(f, "ImgRazChrono"))
        Tic(f, "Timer1")
        Assert.Equal("4 : 59", Texte(f, "LblTimer"))
        Clic(Ctl(f, "ImgChrono"))
        Assert.False(Ctl(f, "LblTimer").Visible)
    End Sub

    <Fact>
    Public Sub Nouvelle_partie_remet_le_tableau_a_zero()
        If Relance() Then Return
        Dim f As Cinqquilles.Form1 = Lance()
        Reponses.Enqueue(DialogResult.Yes)
        ' 9 + 2 = 11 with Yes wins the single set and ends the match.
        Tape(f, "9E2E")
        Assert.True(Ctl(f, "LblFinPartie").Visible)
        ' ImgInit hides the end-of-match label, clears sets and scores, and accepts input again.
        Clic(Ctl(f, "ImgInit"))
        Assert.False(Ctl(f, "LblFinPartie").Visible)
        Assert.Equal("0", Texte(f, "LblSetga1"))
        Assert.Equal("00", Texte(f, "LblScore1"))
        Tape(f, "3E")
        Assert.Equal("3", Texte(f, "LblScore1"))
    End Sub

    <Fact>
    Public Sub Quitter_ferme_le_programme()
        If Relance() Then Return
        Dim f As Cinqquilles.Form1 = Lance()
        ' AttendFin wraps the click because ImgQuit is expected to end the whole program, not only
        ' close the form.
        AttendFin(Sub() Clic(Ctl(f, "ImgQuit")))
    End Sub

    <Fact>
    Public Sub La_demonstration_repart_au_dela_de_16_sans_valider_de_set()
        If Relance() Then Return
        Dim f As Cinqquilles.Form1 = Lance()
        CType(Ctl(f, "CboNbPoin"), ComboBox).SelectedIndex = 2     ' 21 points
        ' 8 + 8 = 16 stays within the demonstration limit, so no message appears.
        Tape(f, "8E8E")
        Assert.Empty(Messages)
        Reponses.Enqueue(DialogResult.Yes)
        ' Going past 16 ends the trial before the target of 21 is checked, so scores are cleared
        ' and no set is recorded.
        Tape(f, "5E")
        Assert.Equal({"Fin de l'essai"}, Messages)
        Assert.Equal("00", Texte(f, "LblScore1"))
        Assert.Equal("0", Texte(f, "LblSetga1"))
        Assert.Equal("00", Texte(Ctl(f, "PnlScores"), "10"))
    End Sub
End Class
