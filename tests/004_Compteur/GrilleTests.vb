' CASIN : la grille de cibles à quatre joueurs, en démonstration (clé du premier lancement).
Public Class GrilleTests
    ''' <summary>
    ''' Installs the demonstration key before the form is built, so every test starts from a fresh
    ''' counter in demonstration mode; the last test depends on that mode to get the restart at the
    ''' twelfth mark.
    ''' </summary>
    Private Function Lance() As Compteur.Form1
        CleDeDemonstration()
        Dim f As New Compteur.Form1
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Grid cells are labels named from row and column, so row 1, column 4 is "LblL1C4"; the left
    ''' button marks a point and the right button takes one back.
    ''' </summary>
    Private Sub Joue(f As Form, ligne As Integer, colonne As Integer, Optional bouton As MouseButtons = MouseButtons.Left)
        Souris(Ctl(f, "LblL" & ligne & "C" & colonne), bouton)
    End Sub

    ''' <summary>
    ''' The trailing underscore is needed because Case is a reserved word in Visual Basic.
    ''' </summary>
    Private Function Case_(f As Form, ligne As Integer, colonne As Integer) As String
        Return Ctl(f, "LblL" & ligne & "C" & colonne).Text
    End Function

    ''' <summary>
    ''' Each player's target is the NumericUpDown "NbrPoint" plus the player number.
    ''' </summary>
    Private Function Cible(f As Form, joueur As Integer) As NumericUpDown
        Return CType(Ctl(f, "NbrPoint" & joueur), NumericUpDown)
    End Function

    <Fact>
    Public Sub Marquer_compte_jusqu_a_la_cible_et_le_clic_droit_decompte()
        ' When Relance() returns True the test returns at once, and the assertions below never run
        ' in that call; every test here starts this way.
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance()
        ' With a target of 3 the cell counts 1, then 2, then shows X once the target is reached,
        ' and a fourth mark leaves X in place.
        Cible(f, 1).Value = 3
        For Each attendu As String In {"1", "2", "X", "X"}
            Joue(f, 1, 4)
            Assert.Equal(attendu, Case_(f, 1, 4))
            ' Without this click, a second mark on the same cell would raise the "Joué le point
            ' précédent !" message, which the final Assert.Empty rules out.
            Clic(Ctl(f, "LblJ1"))            ' le joueur rejoue : son tour recommence
        Next
        ' Taking a point back from X gives the target minus one, so 3 - 1 = 2.
        Joue(f, 1, 4, MouseButtons.Right)
        Assert.Equal("2", Case_(f, 1, 4))
        ' Once a point has been marked the target can no longer be changed.
        Assert.False(Cible(f, 1).Enabled)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub IncrSet_monte_et_descend_vers_et_depuis_X()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance()
        Cible(f, 1).Value = 1
        ' With a target of 1, one step up from an empty cell lands on X, and one step down from X
        ' empties it again.
        Assert.Equal("X", Appel(f, "IncrSet", "", 1))
        Assert.Equal("", Appel(f, "IncrSet", "X", -1))
        Cible(f, 1).Value = 3
        ' With a target of 3 the steps trace 1 to 2 and 2 to X; X cannot go higher, X going down
        ' gives 2, and going down from 1 or from an empty cell gives an empty cell.
        Assert.Equal("2", Appel(f, "IncrSet", "1", 1))
        Assert.Equal("X", Appel(f, "IncrSet", "2", 1))
        Assert.Equal("X", Appel(f, "IncrSet", "X", 1))
        Assert.Equal("2", Appel(f, "IncrSet", "X", -1))
        Assert.Equal("", Appel(f, "IncrSet", "1", -1))
        Assert.Equal("", Appel(f, "IncrSet", "", -1))
    End Sub

    <Fact>
    Public Sub Seule_la_ligne_du_joueur_compte_et_pas_deux_fois_la_meme_case()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance()
        Cible(f, 1).Value = 3
        ' Row 2 is not the selected player's row (player 1 is selected at start), so the mark is
        ' ignored.
        Joue(f, 2, 1)
        Assert.Equal("", Case_(f, 2, 1))
        Joue(f, 1, 1)
        ' The same cell clicked twice in the same turn raises exactly one message and keeps the
        ' value at 1.
        Joue(f, 1, 1)
        Assert.Equal({"Joué le point précédent !"}, Messages)
        Assert.Equal("1", Case_(f, 1, 1))
        Joue(f, 1, 1, MouseButtons.Right)           ' reprendre le point reste permis
        Assert.Equal("", Case_(f, 1, 1))
        Joue(f, 1, 1)
        Assert.Equal("1", Case_(f, 1, 1))
    End Sub

    <Fact>
    Public Sub Choisir_le_joueur_deplace_les_barres_et_sa_ligne_compte()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance()
        ' Selecting a player moves both selection bars level with that player's label.
        Clic(Ctl(f, "LblJ3"))
        Assert.Equal(Ctl(f, "LblJ3").Top, Ctl(f, "LblSel1").Top)
        Assert.Equal(Ctl(f, "LblJ3").Top, Ctl(f, "LblSel2").Top)
        Joue(f, 3, 9)
        Joue(f, 1, 9)
        ' With the target left at its starting value, a single mark already shows X in the
        ' selected row, while the same mark in row 1 is ignored.
        Assert.Equal("X", Case_(f, 3, 9))
        Assert.Equal("", Case_(f, 1, 9))
    End Sub

    <Fact>
    Public Sub Modifier_un_nom_change_l_etiquette_et_l_entete_de_ligne()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance()
        Clic(Ctl(f, "LblNomJ2"))
        Assert.True(Ctl(f, "TxtBoxNom").Visible)
        Assert.Equal("Joueur 2", Ctl(f, "TxtBoxNom").Text)
        ' Changing the text box is enough to update both the name label and the row header; no
        ' validation step is needed.
        Ctl(f, "TxtBoxNom").Text = "Paul"
        Assert.Equal("Paul", Ctl(f, "LblNomJ2").Text)
        Assert.Equal("Paul", Ctl(f, "LblJ2").Text)
    End Sub

    <Fact>
    Public Sub Le_clavier_visuel_s_ouvre_puis_se_ferme_avec_la_saisie_du_nom()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance()
        Clic(Ctl(f, "LblNomJ1"))
        ' The first click on ImaClavier starts a process named osk; Attend is used because the
        ' process may not exist yet at the moment of the click.
        Clic(Ctl(f, "ImaClavier"))
        Assert.True(Attend(Function() Process.GetProcessesByName("osk").Length = 1))
        ' The second click ends osk and also hides the name box.
        Clic(Ctl(f, "ImaClavier"))
        Assert.Empty(Process.GetProcessesByName("osk"))
        Assert.False(Ctl(f, "TxtBoxNom").Visible)
    End Sub

    <Fact>
    Public Sub Le_nom_cache_rend_les_touches_a_la_grille()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance()
        Clic(Ctl(f, "LblNomJ1"))
        ' Opening the name editor puts the focus on TxtBoxNom; closing it, either through the
        ' keyboard button or through LblRaz, must take the focus away again.
        Assert.True(Ctl(f, "TxtBoxNom").Focused)
        Clic(Ctl(f, "ImaClavier"))
        Clic(Ctl(f, "ImaClavier"))
        Assert.False(Ctl(f, "TxtBoxNom").Focused)
        Clic(Ctl(f, "LblNomJ2"))
        Clic(Ctl(f, "LblRaz"))
        Assert.False(Ctl(f, "TxtBoxNom").Focused)
    End Sub

    <Fact>
    Public Sub RAZ_vide_la_grille_libere_les_cibles_et_remet_les_jokers()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance()
        ' Builds up state in rows 1 and 2, in the jokers and in the round count, so the reset
        ' below has something to clear.
        Joue(f, 1, 1)
        Clic(Ctl(f, "LblJ2"))
        Joue(f, 2, 5)
        CType(Ctl(f, "CptJoker2"), NumericUpDown).Value = 2
        CType(Ctl(f, "CptManche2"), NumericUpDown).Value = 1
        Clic(Ctl(f, "LblRaz"))
        For l As Integer = 1 To 4
            For c As Integer = 1 To 9
                Assert.Equal("", Case_(f, l, c))
            Next
            Assert.True(Cible(f, l).Enabled)
        Next
        ' The reset sets the jokers back to 0 but leaves the round counter at 1, and the selection
        ' bar goes back to player 1.
        Assert.Equal(0D, CType(Ctl(f, "CptJoker2"), NumericUpDown).Value)
        Assert.Equal(1D, CType(Ctl(f, "CptManche2"), NumericUpDown).Value)
        Assert.Equal(Ctl(f, "LblJ1").Top, Ctl(f, "LblSel1").Top)
        Joue(f, 1, 2)                                ' la partie suivante verrouille de nouveau
        Assert.False(Cible(f, 1).Enabled)
    End Sub

    <Fact>
    Public Sub Quitter_ferme_le_compteur()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance()
        Clic(Ctl(f, "LblExit"))
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub Trois_barres_obliques_arretent_la_machine()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance()
        ' Arrets holds the stop requests made so far; the test only counts the new ones.
        Dim avant As Integer = Arrets.Length
        ' A tick of Timer5 plays the part of one second passing between presses.
        Dim seconde As Action = Sub() Tic(f, "Timer5")
        Dim barre As Action = Sub() Appel(f, "OnKeyPress", New KeyPressEventArgs("/"c))
        barre() : seconde()                         ' une pression trop ancienne est oubliée
        ' After the forgotten press, two slashes are still one short, so nothing has been
        ' requested yet.
        barre() : barre()
        Assert.Equal(avant, Arrets.Length)
        barre()
        ' The third slash within the same second makes the request; Attend allows for it arriving
        ' after the call returns.
        Assert.True(Attend(Function() Arrets.Length = avant + 1))
        Assert.Equal("-s -t 3", Arrets.Last)
    End Sub

    <Fact>
    Public Sub La_demonstration_repart_comme_un_RAZ_au_douzieme_point()
        If Relance() Then Return
        Dim f As Compteur.Form1 = Lance()
        ' For i from 1 to 11, 1 + i Mod 2 gives column 2 for odd i and column 1 for even i. That
        ' makes six marks in column 2 and five in column 1, and the alternation avoids the
        ' same-cell message.
        Cible(f, 1).Value = 10
        For i As Integer = 1 To 11
            Joue(f, 1, 1 + i Mod 2)
        Next
        Assert.Equal("6", Case_(f, 1, 2))
        Assert.Empty(Messages)
        ' The twelfth mark ends the trial: one "Fin de l'essai" message, then the grid and target
        ' are cleared as a reset would clear them.
        Joue(f, 1, 1)
        Assert.Equal({"Fin de l'essai"}, Messages)
        ' After the restart exactly one control is still named LblL1C1, so the reset reuses the
        ' cells and does not add duplicates.
        Assert.Single(f.Controls.Find("LblL1C1", False))
        Assert.Equal("", Case_(f, 1, 1))
        Assert.Equal("", Case_(f, 1, 2))
        Assert.True(Cible(f, 1).Enabled)
    End Sub
End Class
