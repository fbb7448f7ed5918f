' Le triathlon en démonstration (clé du premier lancement de SetUpCpt), avec l'ini livré : distances
' 50, 30 et 15, ModeEvolution 1, Delai 3, noms conservés, FinDePartie 2.
Public Class PartieTests
    ''' <summary>
    ''' Installs the demonstration key before the form is built, so each test starts a new match
    ''' with the shipped ini settings.
    ''' </summary>
    Private Function Lance() As Triathlon.Form1
        CleDeDemonstration()
        Dim f As New Triathlon.Form1
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub Saisir_et_valider_une_serie()
        If Relance() Then Return
        Dim f As Triathlon.Form1 = Lance()
        Tape(f, "013*")                              ' 0 n'ouvre pas de série, * efface
        Assert.Equal("1", Texte(f, "LblEncour"))
        ' 12 goes to team 1 in mode 1, with one inning and an average of 12 / 1 = 12,00; the turn
        ' then passes to team 2.
        Tape(f, "2E")
        Assert.Equal("12", Texte(f, "LblSco11"))
        Assert.Equal("1", Texte(f, "LblReprise11"))
        Assert.Equal("12,00", Texte(f, "LblMoyenne11"))
        Assert.True(Ctl(f, "ImgJaune").Visible)
        Assert.False(Ctl(f, "ImgBlanc").Visible)
        Tape(f, "40")
        ' Clicking ImaValid validates the pending series just as E does, and the turn goes back to
        ' team 1.
        Clic(Ctl(f, "ImaValid"))
        Assert.Equal("40", Texte(f, "LblSco21"))
        Assert.True(Ctl(f, "ImgBlanc").Visible)
    End Sub

    <Fact>
    Public Sub La_distance_borne_le_score_et_l_equipe_passe_au_mode_suivant()
        If Relance() Then Return
        Dim f As Triathlon.Form1 = Lance()
        ' 60 is held at the mode 1 distance of 50; finishing a mode keeps the turn, so the next 7
        ' goes to team 1's mode 2 column.
        Tape(f, "60E")
        Assert.Equal("50", Texte(f, "LblSco11"))
        Assert.True(Ctl(f, "ImgBlanc").Visible)      ' la main reste à l'équipe 1
        Tape(f, "7E")
        Assert.Equal("7", Texte(f, "LblSco12"))
        Assert.Equal("1", Texte(f, "LblReprise12"))
        Assert.True(Ctl(f, "ImgJaune").Visible)
    End Sub

    <Fact>
    Public Sub FinDePartie_2_donne_sa_derniere_reprise_a_l_equipe_2()
        If Relance() Then Return
        Dim f As Triathlon.Form1 = Lance()
        ' Team 1 finishes all three distances in a row without giving up the turn, and only then
        ' does team 2 get its turn.
        Tape(f, "50E30E15E")
        Assert.Empty(Messages)
        Assert.True(Ctl(f, "ImgJaune").Visible)
        Assert.False(Ctl(f, "ImgBlanc").Visible)
        ' With FinDePartie 2, team 2 plays one last inning, then the match ends, and later input
        ' is ignored.
        Tape(f, "5E")
        Assert.Equal("5", Texte(f, "LblSco21"))
        Assert.Equal({"PARTIE TERMINEE"}, Messages)
        Tape(f, "8E")
        Assert.Equal("5", Texte(f, "LblSco21"))
    End Sub

    <Fact>
    Public Sub FinDePartie_1_arrete_la_partie_des_qu_une_equipe_a_fini()
        If Relance() Then Return
        Dim f As Triathlon.Form1 = Lance()
        ' Fixe sets the form's Finish value to 1, which ends the match as soon as team 1 finishes,
        ' so team 2's 5 is ignored.
        Fixe(f, "Finish", 1)
        Tape(f, "50E30E15E")
        Assert.Equal({"PARTIE TERMINEE"}, Messages)
        Tape(f, "5E")
        Assert.Equal("00", Texte(f, "LblSco21"))
    End Sub

    <Fact>
    Public Sub La_serie_se_valide_seule_apres_Delai_secondes_sans_touche()
        If Relance() Then Return
        Dim f As Triathlon.Form1 = Lance()
        Tape(f, "7")
        ' DoEvents lets the form's timer fire while Attend waits for the automatic validation.
        Assert.True(Attend(Function()
                               Application.DoEvents()
                               Return Texte(f, "LblSco11") = "7"
                           End Function))
        Tape(f, "9E")                                ' validée à la main : rien ne suit
        ' The condition never holds, so this call only pumps messages for as long as it lasts; it
        ' shows that validating by hand leaves no second automatic validation pending.
        Attend(Function()
                   Application.DoEvents()
                   Return False
               End Function)
        Assert.Equal("1", Texte(f, "LblReprise21"))
        Assert.Equal("1", Texte(f, "LblReprise11"))
    End Sub

    <Fact>
    Public Sub Plus_et_moins_changent_la_serie_en_ModeEvolution_1_et_le_score_en_2()
        If Relance() Then Return
        Dim f As Triathlon.Form1 = Lance()
        ' In ModeEvolution 1, plus and minus change the pending series: 0 + 1 + 1 - 1 = 1, then
        ' ImgPlus makes it 2.
        Tape(f, "++-")
        Assert.Equal("1", Texte(f, "LblEncour"))
        Clic(Ctl(f, "ImgPlus"))
        Tape(f, "E")
        Assert.Equal("2", Texte(f, "LblSco11"))
        ' Team 2 passes, team 1 reaches 2 + 46 = 48, and team 2 passes again; the third plus would
        ' make 48 + 3 = 51 > 50, so the series stays at 2.
        Tape(f, "E46EE+++")                          ' 48 + 3 passerait la distance 50
        Assert.Equal("2", Texte(f, "LblEncour"))
        Tape(f, "--E")
        ' Fixe switches the form to ModeEvolution 2, where plus and minus move team 2's score
        ' directly; the final minus is held at 0.
        Fixe(f, "Evolution", 2)
        Tape(f, "+")                                 ' équipe 2 : le score lui-même bouge
        Assert.Equal("1", Texte(f, "LblSco21"))
        Clic(Ctl(f, "ImgMoins"))
        Tape(f, "-")
        Assert.Equal("0", Texte(f, "LblSco21"))
    End Sub

    <Fact>
    Public Sub Corriger_un_score_sans_compter_de_reprise()
        If Relance() Then Return
        Dim f As Triathlon.Form1 = Lance()
        ' A right click on a score opens a correction marked "?" and stops the automatic
        ' validation of the pending 3.
        Tape(f, "12E3")                              ' 3 : série de l'équipe 2 en attente
        Souris(Ctl(f, "LblSco11"), MouseButtons.Right)
        Assert.True(Ctl(f, "LblCorrige").Visible)
        Assert.Equal("?", Texte(f, "LblCorrige"))
        Assert.False(CType(Champ(f, "_Timer1"), Timer).Enabled)
        ' The corrected score replaces the old one, the inning count does not change, and the turn
        ' stays with team 2.
        Tape(f, "25E")
        Assert.Equal("25", Texte(f, "LblSco11"))
        Assert.Equal("1", Texte(f, "LblReprise11"))
        Assert.Equal("25,00", Texte(f, "LblMoyenne11"))
        Assert.False(Ctl(f, "LblCorrige").Visible)
        Assert.True(Ctl(f, "ImgJaune").Visible)
        Tape(f, "2E")                                ' la série 3 reprend
        Assert.Equal("32", Texte(f, "LblSco21"))
        Souris(Ctl(f, "LblSco21"), MouseButtons.Right)
        ' Validating an empty correction sets the score to 0.
        Tape(f, "E")                                 ' rien de tapé : 0
        Assert.Equal("0", Texte(f, "LblSco21"))
    End Sub

    <Fact>
    Public Sub Corriger_l_equipe_qui_n_est_pas_a_la_table()
        If Relance() Then Return
        Dim f As Triathlon.Form1 = Lance()
        ' After 50, 5 and 6, team 1 is playing mode 2 while team 2's mode 1 column is the one
        ' corrected.
        Tape(f, "50E5E6E")                           ' l'équipe 1 joue en mode 2 (distance 30)
        Souris(Ctl(f, "LblSco21"), MouseButtons.Right)
        Tape(f, "40E")                               ' sous la distance 50 de la colonne
        Assert.Equal("40", Texte(f, "LblSco21"))
        Tape(f, "3E")
        ' The correction added no inning, so team 2's average is 40 / 1 = 40,00.
        Assert.Equal("40,00", Texte(f, "LblMoyenne21"))
    End Sub

    <Fact>
    Public Sub Une_ligne_avec_un_espace_de_chaque_cote_du_signe_egal_s_applique()
        If Relance() Then Return
        Dim f As Triathlon.Form1 = Lance()
        Dim ini As String = Path.Combine(Path.GetTempPath, "Triathlon007.ini")
        ' The key is written with one space on each side of the equals sign, and Read_pool must
        ' still apply it.
        File.WriteAllLines(ini, {"[LblNom11]", "Text = Alice"})
        Triathlon.Form1.IniFile = ini
        Appel(f, "Read_pool")
        Assert.Equal("Alice", Texte(f, "LblNom11"))
    End Sub

    <Fact>
    Public Sub Le_mode_d_une_colonne_donne_ses_couleurs_et_ses_decimales()
        If Relance() Then Return
        Dim f As Triathlon.Form1 = Lance()
        Dim colonne As ComboBox = CType(Ctl(f, "CboBox1"), ComboBox)
        Assert.Equal("Libre", colonne.Text)
        ' Index 2 of the column's mode gives a peach background and averages with three decimals,
        ' so 12 shows as 12,000.
        colonne.SelectedIndex = 2
        Assert.Equal(Color.FromArgb(255, 230, 200), colonne.BackColor)
        Tape(f, "12E")
        Assert.Equal("12,000", Texte(f, "LblMoyenne11"))
    End Sub

    <Fact>
    Public Sub Un_clic_sur_le_tableau_rend_les_touches_a_la_serie_ou_au_nom()
        If Relance() Then Return
        Dim f As Triathlon.Form1 = Lance()
        Assert.True(Ctl(f, "CboBox2").Focus())
        ' A click on the form gives the keys back to the pending series; while a name is being
        ' edited, it gives them back to the name box instead.
        Clic(f)
        Assert.Same(Ctl(f, "LblEncour"), f.ActiveControl)
        Souris(Ctl(f, "LblNom11"), MouseButtons.Right)  ' pendant la saisie d'un nom
        Assert.True(Ctl(f, "CboBox2").Focus())
        Clic(f)
        Assert.True(Ctl(f, "TxtBoxNom").Focused)
    End Sub

    <Fact>
    Public Sub Modifier_noms_et_distances_avant_de_jouer()
        If Relance() Then Return
        Dim f As Triathlon.Form1 = Lance()
        ' Before any inning, a right click on a name opens the name and distance boxes with the
        ' on-screen keyboard and starts osk.
        Souris(Ctl(f, "LblNom11"), MouseButtons.Right)
        Assert.True(Ctl(f, "TxtBoxNom").Visible)
        Assert.Equal("Joueur 11", Texte(f, "TxtBoxNom"))
        Assert.True(Ctl(f, "ImgClavier").Visible)
        Assert.True(Attend(Function() Process.GetProcessesByName("osk").Length = 1))
        Tape(f, "5")                                 ' le clavier sert au nom
        Assert.Equal("00", Texte(f, "LblEncour"))
        Ctl(f, "TxtBoxNom").Text = "Alice"
        Ctl(f, "TxtBoxDist").Text = "40"
        ' ImgClavier applies the name and distance, hides the boxes and ends osk.
        Clic(Ctl(f, "ImgClavier"))
        Assert.Equal("Alice", Texte(f, "LblNom11"))
        Assert.Equal("40", Texte(f, "LblDist11"))
        Assert.False(Ctl(f, "TxtBoxNom").Visible)
        Assert.False(Ctl(f, "ImgClavier").Visible)
        Assert.Empty(Process.GetProcessesByName("osk"))
        ' 45 is held at the new distance of 40.
        Tape(f, "45E")                               ' la nouvelle distance compte
        Assert.Equal("40", Texte(f, "LblSco11"))
        ' Once an inning has been played, a right click no longer opens the editor.
        Souris(Ctl(f, "LblNom12"), MouseButtons.Right)                ' la partie a commencé
        Assert.False(Ctl(f, "TxtBoxNom").Visible)
    End Sub

    <Fact>
    Public Sub Inverser_les_equipes_avant_la_premiere_reprise()
        If Relance() Then Return
        Dim f As Triathlon.Form1 = Lance()
        ' ImgSwap exchanges the team names, and it disappears after the first validated series.
        Clic(Ctl(f, "ImgSwap"))
        Assert.Equal("Joueur 21", Texte(f, "LblNom11"))
        Assert.Equal("Joueur 11", Texte(f, "LblNom21"))
        Tape(f, "3E")
        Assert.False(Ctl(f, "ImgSwap").Visible)
    End Sub

    <Fact>
    Public Sub Nouvelle_partie_remet_les_scores_et_garde_les_noms()
        If Relance() Then Return
        Dim f As Triathlon.Form1 = Lance()
        Souris(Ctl(f, "LblNom21"), MouseButtons.Right)
        Ctl(f, "TxtBoxNom").Text = "Bruno"
        Clic(Ctl(f, "ImgClavier"))
        ' 60 is held at 50 for mode 1, then 12 is scored in mode 2, before the reset clears scores
        ' and innings but keeps the edited name.
        Tape(f, "60E12E")
        Clic(Ctl(f, "ImgInit"))
        Assert.Equal("00", Texte(f, "LblSco11"))
        Assert.Equal("00", Texte(f, "LblSco12"))
        Assert.Equal("0", Texte(f, "LblReprise12"))
        Assert.Equal("Bruno", Texte(f, "LblNom21"))
        Assert.True(Ctl(f, "ImgSwap").Visible)
        Tape(f, "4E")
        Assert.Equal("4", Texte(f, "LblSco11"))
    End Sub

    <Fact>
    Public Sub Nouvelle_partie_avant_la_premiere_reprise()
        If Relance() Then Return
        Dim f As Triathlon.Form1 = Lance()
        Tape(f, "7")                                 ' l'attente de la validation seule commence
        Clic(Ctl(f, "ImgInit"))
        ' The reset also stops the pending automatic validation and brings back the default names
        ' and distances.
        Assert.False(CType(Champ(f, "_Timer1"), Timer).Enabled)
        Assert.Equal("Joueur 11", Texte(f, "LblNom11"))
        Assert.Equal("50", Texte(f, "LblDist11"))
        Tape(f, "3E")
        Assert.Equal("3", Texte(f, "LblSco11"))
    End Sub

    <Fact>
    Public Sub Quitter_ferme_le_compteur()
        If Relance() Then Return
        Dim f As Triathlon.Form1 = Lance()
        Clic(Ctl(f, "ImgQuit"))
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub Deux_zeros_et_une_barre_oblique_arretent_la_machine()
        If Relance() Then Return
        Dim f As Triathlon.Form1 = Lance()
        Dim avant As Integer = Arrets.Length
        ' The tick makes that zero stale, so only the zero and the two slashes that follow are
        ' counted, and the third press makes the request.
        Tape(f, "0")
        Tic(f, "Timer5")                             ' une seconde : le compte repart
        Tape(f, "0/")
        Assert.Equal(avant, Arrets.Length)
        Tape(f, "/")
        Assert.True(Attend(Function() Arrets.Length = avant + 1))
        Assert.Equal("-s -t 3", Arrets.Last)
    End Sub

    <Fact>
    Public Sub La_demonstration_repart_apres_six_reprises()
        If Relance() Then Return
        Dim f As Triathlon.Form1 = Lance()
        ' The eleven series alternate between the teams, giving team 1 six innings and team 2
        ' five.
        For i As Integer = 1 To 11
            Tape(f, "1E")
        Next
        Assert.Empty(Messages)
        Assert.Equal("6", Texte(f, "LblReprise11"))
        ' Team 2's sixth inning ends the trial, and innings and scores are reset.
        Tape(f, "1E")
        Assert.Equal({"Fin de l'essai"}, Messages)
        Assert.Equal("0", Texte(f, "LblReprise11"))
        Assert.Equal("00", Texte(f, "LblSco11"))
    End Sub
End Class
