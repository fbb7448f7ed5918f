' Le Survival en démonstration (clé du premier lancement de SetUpCpt), avec les fichiers livrés.
' Comme le programme, les tests passent par les instances par défaut de Form1 et Form2.
Public Class PartieTests
    ''' <summary>
    ''' Form1 and Form2 are taken from the My.Forms default instances, the same objects the program
    ''' opens, so the change from Form1 to Form2 is visible here.
    ''' </summary>
    Private Function Defaut(nom As String) As Form
        Dim projet As Type = GetType(Survival.Form1).Assembly.GetType("Survival.My.MyProject")
        ' Forms is a non-public shared property, hence the Static and NonPublic flags, and
        ' GetValue gets Nothing because no instance is needed.
        Dim formes As Object = projet.GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        ' Reading a My.Forms property creates its default instance when none exists yet.
        Return CType(formes.GetType.GetProperty(nom).GetValue(formes), Form)
    End Function

    Private Function Lance() As Form
        CleDeDemonstration()
        Dim f As Form = Defaut("Form1")
        f.Show()
        Return f
    End Function

    ''' <summary>Réglages : index des listes durée (20,15,10,1 mn), temps morts (2,1,3,0),
    ''' durée d'un temps mort (30,60,10 s) et points (10,20,30).</summary>
    Private Sub Regle(f As Form, duree As Integer, tm As Integer, dureeTm As Integer, points As Integer)
        CType(Ctl(f, "CboDurMiTan"), ComboBox).SelectedIndex = duree
        CType(Ctl(f, "CboNTimeOut"), ComboBox).SelectedIndex = tm
        CType(Ctl(f, "CboDurTO"), ComboBox).SelectedIndex = dureeTm
        CType(Ctl(f, "CboNbPoint"), ComboBox).SelectedIndex = points
    End Sub

    Private Function Joue(f As Form) As Form
        ' ImgValider opens the board, and Form2's default instance is the form returned.
        Clic(Ctl(f, "ImgValider"))
        Return Defaut("Form2")
    End Function

    Private Function Scores(f As Form) As String
        ' Joins LblScore1 to LblScore4; with 10 points chosen this starts as 10,10,10,10.
        Return String.Join(",", Enumerable.Range(1, 4).Select(Function(i) Ctl(f, "LblScore" & i).Text))
    End Function

    ''' <summary>Un temps mort complet : DureeTimeOut secondes en dixièmes de Timer2.</summary>
    Private Sub TempsMort(f As Form, secondes As Integer)
        ' TempsMort(t, 10) fires 10 × 10 = 100 ticks.
        Tic(f, "Timer2", secondes * 10)
    End Sub

    Private Function Actif(f As Form) As Integer
        Dim couleur As Color = Color.FromArgb(0, 120, 60)           ' BACKCOLORPANELACTIF
        ' Single throws unless exactly one panel has the active colour, so every call also checks
        ' that only one player is active.
        Return Enumerable.Range(1, 4).Single(Function(i) Ctl(f, "Panel" & i).BackColor = couleur)
    End Function

    <Fact>
    Public Sub Club_ou_pays_remplit_les_drapeaux_de_la_colonne()
        If Relance() Then Return
        Dim f As Form = Lance()
        Dim drapeaux As ComboBox = CType(Ctl(f, "CboPaysJ1"), ComboBox)
        ' With Clubs as the default, the list holds the club images and the first one is chosen.
        Assert.Equal({"ClubA.png", "ClubB.png"}, drapeaux.Items.Cast(Of String))
        Assert.Equal("ClubA.png", drapeaux.Text)
        ' Index 1 switches to countries; the list reloads, and France.png is chosen rather than
        ' the first item.
        CType(Ctl(f, "CboClubPays1"), ComboBox).SelectedIndex = 1
        Assert.Equal({"Belgique.png", "France.png", "Suisse.png"}, drapeaux.Items.Cast(Of String))
        Assert.Equal("France.png", drapeaux.Text)
        Assert.NotNull(CType(Ctl(f, "PctFlagJ1"), PictureBox).Image)
    End Sub

    <Fact>
    Public Sub Drapeau_photo_nom_et_reglages_passent_au_tableau()
        If Relance() Then Return
        Dim f As Form = Lance()
        CType(Ctl(f, "CboPaysJ2"), ComboBox).SelectedIndex = 1
        Dim photo As ComboBox = CType(Ctl(f, "CboimaJ3"), ComboBox)
        Assert.Equal("Personne.jpg", photo.Text)
        photo.SelectedIndex = photo.Items.IndexOf("Jean.jpg")
        Ctl(f, "TxtNomJ3").Text = "Jean"
        Regle(f, 1, 1, 0, 1)                         ' 15 mn, 1 temps mort, 30 s, 20 points
        Dim t As Form = Joue(f)
        Assert.True(t.Visible)
        Assert.False(f.Visible)
        ' Assert.Same checks that the board shows the same Image objects as the start screen.
        Assert.Same(CType(Ctl(f, "PctFlagJ2"), PictureBox).Image, CType(Ctl(t, "ImaFlag2"), PictureBox).Image)
        Assert.Same(CType(Ctl(f, "PctImaJ3"), PictureBox).Image, CType(Ctl(t, "ImaJou3"), PictureBox).Image)
        Assert.Equal("Jean", Ctl(t, "LblNomJou3").Text)
        ' 15 mn shows as 15 : 00, every score starts at the 20 points chosen, and one time-out
        ' leaves only the first marker visible.
        Assert.Equal("15 : 00", Ctl(t, "LblHorloge").Text)
        Assert.Equal("1ere mi-temps", Ctl(t, "BtnDebut").Text)
        Assert.Equal("20,20,20,20", Scores(t))
        Assert.True(Ctl(t, "ImaTO11").Visible)
        Assert.False(Ctl(t, "ImaTO12").Visible)
    End Sub

    <Fact>
    Public Sub Le_clavier_visuel_s_ouvre_sur_un_nom_et_se_ferme()
        If Relance() Then Return
        Dim f As Form = Lance()
        ' A left click in a name box is expected to start the osk on-screen keyboard process.
        Souris(Ctl(f, "TxtNomJ2"), MouseButtons.Left)
        Assert.True(Ctl(f, "ImgNoClavier").Visible)
        ' Attend is given the condition to wait for, because the process may start a little after
        ' the click.
        Assert.True(Attend(Function() Process.GetProcessesByName("osk").Length = 1))
        Clic(Ctl(f, "ImgNoClavier"))
        Assert.False(Ctl(f, "ImgNoClavier").Visible)
        ' Closing the keyboard leaves no osk process running.
        Assert.Empty(Process.GetProcessesByName("osk"))
    End Sub

    <Fact>
    Public Sub Le_tirage_donne_une_permutation_des_places()
        If Relance() Then Return
        Dim f As Form = Lance()
        Clic(Ctl(f, "ImgTirage"))
        Dim ordre As String() = Enumerable.Range(1, 4).Select(Function(i) Ctl(f, "LblOrdre" & i).Text).ToArray
        ' Sorted, the four order labels must read 1 to 4, each place exactly once.
        Assert.Equal({"1", "2", "3", "4"}, ordre.OrderBy(Function(s) s))
        ' The name typed in the column drawn first must appear as player 1 on the board.
        Ctl(f, "TxtNomJ" & ordre(0)).Text = "Premier"
        Dim t As Form = Joue(f)
        Assert.Equal("Premier", Ctl(t, "LblNomJou1").Text)
    End Sub

    <Fact>
    Public Sub Nouveau_et_quitter_sur_l_ecran_de_depart()
        If Relance() Then Return
        Dim f As Form = Lance()
        Ctl(f, "TxtNomJ1").Text = "Paul"
        CType(Ctl(f, "CboClubPays1"), ComboBox).SelectedIndex = 1
        Clic(Ctl(f, "ImgInit"))
        ' ImgInit restores the default name and the Clubs list.
        Assert.Equal("Joueur 1", Ctl(f, "TxtNomJ1").Text)
        Assert.Equal("Clubs", Ctl(f, "CboClubPays1").Text)
        Clic(Ctl(f, "ImgQuit"))
        ' ImgQuit disposes the form rather than only hiding it.
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub L_horloge_part_se_met_en_pause_et_decompte()
        If Relance() Then Return
        Dim t As Form = Joue(Lance())
        ' Ticks before the start change nothing: the clock keeps the default 20 : 00.
        Tic(t, "Timer1", 2)
        Assert.Equal("20 : 00", Ctl(t, "LblHorloge").Text)
        Clic(Ctl(t, "BtnDebut"))
        Tic(t, "Timer1", 2)
        ' Each Timer1 tick counts one second, so two ticks give 19 : 58.
        Assert.Equal("19 : 58", Ctl(t, "LblHorloge").Text)
        ' A second click pauses the clock, and it stays at 19 : 58.
        Clic(Ctl(t, "BtnDebut"))
        Tic(t, "Timer1", 2)
        Assert.Equal("19 : 58", Ctl(t, "LblHorloge").Text)
    End Sub

    <Fact>
    Public Sub Les_touches_vont_au_tableau()
        If Relance() Then Return
        Dim t As Form = Joue(Lance())
        Assert.True(t.ContainsFocus)
        Assert.True(Ctl(t, "BtnDebut").Focus())
        Clic(Ctl(t, "BtnDebut"))
        ' The click takes the focus off the button but keeps it on the board, so keys reach the
        ' form.
        Assert.False(Ctl(t, "BtnDebut").Focused)
        Assert.True(t.ContainsFocus)
        Assert.True(Ctl(t, "BtnDebut").Focus())     ' Mono, après un clic sur le fond
        ' A click on the background frees the button's focus as well.
        Clic(t)
        Assert.False(Ctl(t, "BtnDebut").Focused)
    End Sub

    <Fact>
    Public Sub Un_point_et_une_correction_montrent_l_evolution_puis_les_totaux()
        If Relance() Then Return
        Dim t As Form = Joue(Lance())
        Clic(Ctl(t, "BtnDebut"))
        ' E passes the hand to player 2 and + gives the point. The change is shown first, +3 for
        ' player 2 and -1 for the others.
        Tape(t, "E+")                                ' point du joueur 2
        Assert.Equal("-1,3,-1,-1", Scores(t))
        Tic(t, "Timer1", 3)
        ' After three ticks the totals show: 10 - 1 = 9 and 10 + 3 = 13.
        Assert.Equal("9,13,9,9", Scores(t))
        ' ImgPlusUn and the minus key cancel each other out. The minus change 1,-3,1,1 is shown,
        ' and the totals are unchanged afterwards.
        Clic(Ctl(t, "ImgPlusUn"))
        Tape(t, "-")                                 ' corrigé aussitôt
        Assert.Equal("1,-3,1,1", Scores(t))
        Tic(t, "Timer1", 3)
        Assert.Equal("9,13,9,9", Scores(t))
        ' ImgMoinsUn on its own reverses the first point and brings every total back to 10.
        Clic(Ctl(t, "ImgMoinsUn"))
        Tic(t, "Timer1", 3)
        Assert.Equal("10,10,10,10", Scores(t))
    End Sub

    <Fact>
    Public Sub Joueur_suivant_et_fin_de_mi_temps_puis_seconde_mi_temps_aux_scores_gardes()
        If Relance() Then Return
        Dim f As Form = Lance()
        Regle(f, 3, 0, 0, 0)                         ' 1 mn, 10 points
        Dim t As Form = Joue(f)
        Assert.Equal(1, Actif(t))
        ' PctValid passes the hand to player 2.
        Clic(Ctl(t, "PctValid"))
        Assert.Equal(2, Actif(t))
        Clic(Ctl(t, "BtnDebut"))
        ' _Timer1 is the designer's WithEvents backing field, read here to check Enabled.
        Dim horloge As Timer = CType(Champ(t, "_Timer1"), Timer)
        ' 61 one-second ticks run the 1 mn clock down to 0 : 00 and stop it.
        Tic(t, "Timer1", 61)
        Assert.Equal("0 : 00", Ctl(t, "LblHorloge").Text)
        Assert.False(horloge.Enabled)
        Tape(t, "+")                                 ' point du joueur 2 pendant le dernier tour
        ' A point restarts the timer so that the change can be shown.
        Assert.True(horloge.Enabled)
        Tic(t, "Timer1", 3)
        Assert.Equal("9,13,9,9", Scores(t))
        ' After three ticks the totals show and the timer stops again.
        Assert.False(horloge.Enabled)
        ' EE moves the hand to player 4, who scores; the E after the last turn ends the half with
        ' one message.
        Tape(t, "EE+")                               ' point du joueur 4
        Tape(t, "E")
        Assert.Equal({"FIN DE LA MI-TEMPS"}, Messages)
        Clic(Ctl(t, "ImgQuit"))                      ' mi-temps finie : pas de question
        Assert.Single(Messages)
        Assert.True(f.Visible)
        ' Index 1 of CboLblMiTan chooses the second half.
        CType(Ctl(f, "CboLblMiTan"), ComboBox).SelectedIndex = 1
        Joue(f)
        ' Player 4's point left 8,12,8,12, so the second half shows every total 10 higher.
        Assert.Equal("18,22,18,22", Scores(t))
        Assert.Equal("2eme mi-temps", Ctl(t, "BtnDebut").Text)
    End Sub

    <Fact>
    Public Sub Les_temps_morts_s_epuisent_puis_passent_la_main()
        If Relance() Then Return
        Dim f As Form = Lance()
        Regle(f, 0, 0, 2, 0)                         ' 2 temps morts de 10 s
        Dim t As Form = Joue(f)
        ' * starts a time-out for player 1.
        Tape(t, "*")
        ' A full 10-second time-out uses one marker, and ImaTO12 hides first.
        TempsMort(t, 10)
        Assert.False(Ctl(t, "ImaTO12").Visible)
        Assert.True(Ctl(t, "ImaTO11").Visible)
        Assert.Equal(1, Actif(t))
        TempsMort(t, 10)
        Assert.False(Ctl(t, "ImaTO11").Visible)
        Assert.Equal(2, Actif(t))                    ' plus de temps mort : la main passe
        Tape(t, "B")                                 ' remise à zéro : le chrono s'arrête
        Assert.Equal("0", Ctl(t, "LblTimTO").Text)
        Tape(t, "EEE*")                              ' le joueur 1 revient, sans temps mort
        Assert.Equal(1, Actif(t))
        ' With no time-out left, * still runs the timer, and at the end the hand passes.
        TempsMort(t, 10)
        Assert.Equal(2, Actif(t))
    End Sub

    <Fact>
    Public Sub Nouveau_tableau_et_retour_aux_reglages_avec_confirmation()
        If Relance() Then Return
        Dim f As Form = Lance()
        Dim t As Form = Joue(f)
        Tape(t, "E+")
        Clic(Ctl(t, "ImgInit"))
        ' ImgInit resets the board: every total returns to 10 and player 1 is active.
        Assert.Equal("10,10,10,10", Scores(t))
        Assert.Equal(1, Actif(t))
        ' Yes answers the question about leaving an unfinished half and keeps the board open.
        Reponses.Enqueue(DialogResult.Yes)
        Clic(Ctl(t, "ImgQuit"))
        Assert.Equal({"La mi-Temps n'est pas terminée! Voulez-vous continuer ?"}, Messages)
        Assert.True(t.Visible)
        ' No leaves the board and shows the settings again.
        Reponses.Enqueue(DialogResult.No)
        Clic(Ctl(t, "ImgQuit"))
        Assert.False(t.Visible)
        Assert.True(f.Visible)
    End Sub

    <Fact>
    Public Sub La_demonstration_repart_apres_douze_validations()
        If Relance() Then Return
        Dim t As Form = Joue(Lance())
        ' Twelve E presses bring no message, and the next one shows the demonstration message.
        Tape(t, "+EEEEEEEEEEEE")
        Assert.Empty(Messages)
        Tape(t, "E")
        Assert.Equal({"Fin de l'essai"}, Messages)
        ' The hand is back with player 1, whose earlier point stays counted: 10 + 3 = 13 against
        ' 10 - 1 = 9.
        Assert.Equal(1, Actif(t))
        Assert.Equal("13,9,9,9", Scores(t))          ' les totaux, pas l'évolution affichée
    End Sub
End Class
