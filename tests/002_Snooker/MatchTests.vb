' Le snooker en démonstration (clé du premier lancement de SetUpCpt), avec les fichiers livrés.
Public Class MatchTests
    ''' <summary>
    ''' A new form for each call. The key is written before the form exists, so the form's Load
    ''' reads it.
    ''' </summary>
    Private Function Lance() As Snooker.Form1
        CleDeDemonstration()
        Dim f As New Snooker.Form1
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' The keypad is the form's first TableLayoutPanel, and its buttons are looked up by names such
    ''' as "1" or "15".
    ''' </summary>
    Private Function Pave(f As Form) As Control
        Return f.Controls.OfType(Of TableLayoutPanel).First
    End Function

    ''' <summary>Place la frame en phase des couleurs : 15 rouges jouées, la couleur due et le
    ''' total des couleurs déjà empochées.</summary>
    Private Sub Couleurs(f As Form, due As Integer, empochees As Integer)
        Fixe(f, "TabloEntrees", 15)
        Fixe(f, "Phasefinale", True)
        ' A value of 2 means that a colour is due, the same value the colours test reads back.
        Fixe(f, "Billeajouer", 2)
        Fixe(f, "Indexcolor", due)
        Fixe(f, "Cumulbillecolor", empochees)
        ' 27 is 2 + 3 + 4 + 5 + 6 + 7, all six colours, so the rest is what is left of them. For
        ' example, Couleurs(f, 3, 2) sets 25.
        Fixe(f, "ValRest", 27 - empochees)
    End Sub

    <Fact>
    Public Sub Jouer_une_bille_et_valider_compte_score_serie_et_reste()
        If Relance() Then Return
        Dim f As Snooker.Form1 = Lance()
        ' A red (1) and then the black (7), each validated with E: score and break are 8, and the
        ' rest falls from 147 by 8 to 139.
        Tape(f, "1E7E")
        Assert.Equal("8", Texte(f, "LblScore1"))
        Assert.Equal("8", Texte(f, "LblBestSer1"))
        Assert.Equal("8", Texte(f, "Lblecar1"))
        Assert.Equal("RESTE :139", Texte(f, "LblRest"))
        Assert.Equal("0", Texte(f, "LblEncour"))
        ' Pad buttons 1 and 15 together add one point to the score and take one off the rest.
        Clic(Ctl(Pave(f), "1"))
        Clic(Ctl(Pave(f), "15"))
        Assert.Equal("9", Texte(f, "LblScore1"))
        Assert.Equal("RESTE :138", Texte(f, "LblRest"))
    End Sub

    <Fact>
    Public Sub Fermer_les_reglages_rend_les_touches_au_tableau()
        If Relance() Then Return
        Dim f As Snooker.Form1 = Lance()
        Clic(Ctl(f, "ImgParam"))
        ' After the first click the settings are open and CboNbSet can take the focus; the second
        ' click must move the focus out of the panel.
        Assert.True(Ctl(f, "CboNbSet").Focus())
        Clic(Ctl(f, "ImgParam"))
        Assert.False(Ctl(f, "PnlParam").ContainsFocus)
    End Sub

    <Fact>
    Public Sub Une_faute_donne_les_points_a_l_adversaire_et_passe_la_main()
        If Relance() Then Return
        Dim f As Snooker.Form1 = Lance()
        ' A period starts a foul, and the entry shows ? until a value is accepted.
        Tape(f, ".")
        Assert.Equal("?", Texte(f, "LblEncour"))
        Tape(f, "3E")                                ' une faute vaut 4 au moins
        Assert.Equal("?", Texte(f, "LblEncour"))
        ' 5 is accepted and goes to player 2 on E. Player 1 keeps 0, and the hand passes to the
        ' yellow marker.
        Tape(f, "5E")
        Assert.Equal("5", Texte(f, "LblScore2"))
        Assert.Equal("0", Texte(f, "LblScore1"))
        Assert.True(Ctl(f, "ImgJaune").Visible)
        Assert.False(Ctl(f, "ImgBlanc").Visible)
        ' The rest is untouched and keeps the spaced text shown at the start, unlike an updated
        ' value such as RESTE :139.
        Assert.Equal("RESTE : 147", Texte(f, "LblRest"))
        Assert.False(Ctl(f, "LblFinPartie").Visible)
        ' A foul raises no message box.
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub La_bille_libre_suit_une_faute()
        If Relance() Then Return
        Dim f As Snooker.Form1 = Lance()
        ' The entry label's colour at the start, kept for comparison.
        Dim couleur As Color = Ctl(f, "LblEncour").BackColor
        Tape(f, "84")                                ' sans faute : ni bille libre ni couleur
        Assert.Equal("0", Texte(f, "LblEncour"))
        Assert.Equal(couleur, Ctl(f, "LblEncour").BackColor)
        ' After a validated 5-point foul, 8 is accepted and turns the entry green (0, 255, 0).
        Tape(f, ".5E8")
        Assert.Equal(Color.FromArgb(0, 255, 0), Ctl(f, "LblEncour").BackColor)
        ' 4 then E gives player 2 5 + 4 = 9, and the entry goes back to its colour from the start.
        Tape(f, "4E")
        Assert.Equal("9", Texte(f, "LblScore2"))
        Assert.Equal(couleur, Ctl(f, "LblEncour").BackColor)
    End Sub

    <Fact>
    Public Sub Changer_de_joueur_remet_une_rouge()
        If Relance() Then Return
        Dim f As Snooker.Form1 = Lance()
        ' After a red, * passes the hand, and the next player starts on a red again, so 1 is
        ' accepted.
        Tape(f, "1E*")
        Assert.True(Ctl(f, "ImgJaune").Visible)
        Tape(f, "1")
        Assert.Equal("1", Texte(f, "LblEncour"))
    End Sub

    <Fact>
    Public Sub Plus_et_moins_un_sans_descendre_sous_zero()
        If Relance() Then Return
        Dim f As Snooker.Form1 = Lance()
        ' + + - gives 1; two more minus signs would give -1, but the score stops at 0.
        Tape(f, "++-")
        Assert.Equal("1", Texte(f, "LblScore1"))
        Tape(f, "--")
        Assert.Equal("0", Texte(f, "LblScore1"))
    End Sub

    <Fact>
    Public Sub Sans_photo_pour_Personne_le_tableau_s_ouvre()
        If Relance() Then Return
        ' The check is handed to SansFichier together with the photo's path under Joueurs, and the
        ' board must still open with PERSONNE chosen.
        SansFichier(Path.Combine("Joueurs", "Personne.jpg"), Sub() Assert.Equal("PERSONNE", Ctl(Lance(), "CboNomJ1").Text))
    End Sub

    <Fact>
    Public Sub Effacer_la_frame_repart_de_147_et_d_une_serie_nulle()
        If Relance() Then Return
        Dim f As Snooker.Form1 = Lance()
        ' X clears the frame: score and best break return to 0 and the rest to 147.
        Tape(f, "1E7EX")
        Assert.Equal("0", Texte(f, "LblScore1"))
        Assert.Equal("0", Texte(f, "LblBestSer1"))
        Assert.Equal("RESTE : 147", Texte(f, "LblRest"))
        ' A new break of 1 counts as the best, which shows the earlier 8 was cleared as well.
        Tape(f, "1E")
        Assert.Equal("1", Texte(f, "LblBestSer1"))
        ' Pad button 11 also brings the score back to 0.
        Clic(Ctl(Pave(f), "11"))
        Assert.Equal("0", Texte(f, "LblScore1"))
        Tape(f, "1E")
        ' ImgRaz gives the same result.
        Clic(Ctl(f, "ImgRaz"))
        Assert.Equal("0", Texte(f, "LblScore1"))
    End Sub

    <Fact>
    Public Sub Conceder_les_frames_jusqu_a_la_fin_du_match()
        If Relance() Then Return
        Dim f As Snooker.Form1 = Lance()
        ' Index 1 is a match of 3 frames, as LblTotSet shows.
        CType(Ctl(f, "CboNbSet"), ComboBox).SelectedIndex = 1
        Assert.Equal("3", Texte(f, "LblTotSet"))
        ' 0 ends the frame: player 1 gets it, the score returns to 0, and the hand goes to the
        ' yellow marker.
        Tape(f, "1E0")
        Assert.Equal("1", Texte(f, "LblNbSet1"))
        Assert.Equal("0", Texte(f, "LblScore1"))
        Assert.Equal("FIN DE LA FRAME", Texte(f, "LblFinPartie"))
        Assert.True(Ctl(f, "LblFinPartie").Visible)
        Assert.True(Ctl(f, "ImgJaune").Visible)
        Tape(f, "1")                                 ' le clavier attend la frame suivante
        Assert.Equal("0", Texte(f, "LblEncour"))
        Clic(Ctl(f, "ImgRaz"))
        ' After ImgRaz, pad button 18 gives the second frame to player 2.
        Clic(Ctl(Pave(f), "18"))
        Assert.Equal("1", Texte(f, "LblNbSet2"))
        Clic(Ctl(f, "ImgRaz"))
        ' 0 again gives player 1 a second frame: 2 out of 3 ends the match.
        Tape(f, "0")
        Assert.Equal("2", Texte(f, "LblNbSet1"))
        Assert.Equal("FIN DU MATCH", Texte(f, "LblFinPartie"))
        ' Once the match is over, ImgRaz still leaves the keys locked, and 1 is refused.
        Clic(Ctl(f, "ImgRaz"))
        Tape(f, "1")
        Assert.Equal("0", Texte(f, "LblEncour"))
    End Sub

    <Fact>
    Public Sub Une_frame_finie_laisse_jouer_la_suivante()
        If Relance() Then Return
        Dim f As Snooker.Form1 = Lance()
        CType(Ctl(f, "CboNbSet"), ComboBox).SelectedIndex = 1
        Fixe(f, "ValRest", 0)                        ' la noire vient d'être empochée
        ' GestFrames is called directly because only ValRest was set; with 0 left, player 1 gets
        ' the frame.
        Appel(f, "GestFrames")
        Assert.Equal("1", Texte(f, "LblNbSet1"))
        Assert.Equal("FIN DE LA FRAME", Texte(f, "LblFinPartie"))
        Assert.True(Ctl(f, "LblFinPartie").Visible)
        ' Unlike after the match, ImgRaz here lets the next frame start, and 1 is accepted.
        Clic(Ctl(f, "ImgRaz"))
        Tape(f, "1")
        Assert.Equal("1", Texte(f, "LblEncour"))
    End Sub

    <Fact>
    Public Sub Nouveau_match_remet_tout_a_zero()
        If Relance() Then Return
        Dim f As Snooker.Form1 = Lance()
        CType(Ctl(f, "CboNbSet"), ComboBox).SelectedIndex = 1
        Tape(f, "1E0")
        ' ImgInit starts a new match: frames and scores return to 0, the end label hides, and the
        ' white marker shows again.
        Clic(Ctl(f, "ImgInit"))
        Assert.Equal("0", Texte(f, "LblNbSet1"))
        Assert.Equal("0", Texte(f, "LblScore1"))
        Assert.False(Ctl(f, "LblFinPartie").Visible)
        Assert.True(Ctl(f, "ImgBlanc").Visible)
        Tape(f, "1")
        Assert.Equal("1", Texte(f, "LblEncour"))
    End Sub

    <Fact>
    Public Sub Reglages_nombre_de_frames_et_joueurs()
        If Relance() Then Return
        Dim f As Snooker.Form1 = Lance()
        Clic(Ctl(f, "ImgParam"))
        Assert.True(Ctl(f, "PnlParam").Visible)
        ' Index 2 gives 5 frames.
        CType(Ctl(f, "CboNbSet"), ComboBox).SelectedIndex = 2
        Assert.Equal("5", Texte(f, "LblTotSet"))
        Dim j1 As ComboBox = CType(Ctl(f, "CboNomJ1"), ComboBox)
        Dim j2 As ComboBox = CType(Ctl(f, "CboNomJ2"), ComboBox)
        Assert.Equal("PERSONNE", j1.Text)
        ' The player is chosen by item text. IndexOf returns -1 for a missing name, and that value
        ' would clear the selection.
        j1.SelectedIndex = j1.Items.IndexOf("JEAN DUPONT")
        j2.SelectedIndex = j2.Items.IndexOf("LUC MARTIN")
        ' The labels show the names in mixed case, while the lists hold them in capitals.
        Assert.Equal("Jean Dupont", Texte(f, "LblNom1"))
        Assert.Equal("Luc Martin", Texte(f, "LblNom2"))
        Assert.NotNull(Ctl(f, "PictJou2").BackgroundImage)
        ' One pixel of the second flag is checked, so its image really came from the shipped
        ' files.
        Assert.Equal(Color.FromArgb(16, 16, 16), CType(Ctl(f, "PictFlag2").BackgroundImage, Bitmap).GetPixel(5, 25))
        Clic(Ctl(f, "ImgParam"))
        Assert.False(Ctl(f, "PnlParam").Visible)
    End Sub

    <Fact>
    Public Sub Le_pave_et_la_legende_se_cachent_et_se_montrent()
        If Relance() Then Return
        Dim f As Snooker.Form1 = Lance()
        ' ImgClav hides and shows the keypad and the ball legend together.
        Clic(Ctl(f, "ImgClav"))
        Assert.False(Pave(f).Visible)
        Assert.False(Ctl(f, "PnlBilles").Visible)
        Clic(Ctl(f, "ImgClav"))
        Assert.True(Pave(f).Visible)
        Assert.True(Ctl(f, "PnlBilles").Visible)
    End Sub

    <Fact>
    Public Sub Un_clic_sur_une_bille_de_la_legende_la_joue()
        If Relance() Then Return
        Dim f As Snooker.Form1 = Lance()
        Dim legende As Control = Ctl(f, "PnlBilles")
        ' Legend buttons are named by ball value, and 1 plays a red.
        Clic(Ctl(legende, "1"))
        Assert.Equal("1", Texte(f, "LblEncour"))
        Tape(f, "E")
        Clic(Ctl(legende, "1"))                      ' une couleur est due
        Assert.Equal("0", Texte(f, "LblEncour"))
        ' 7 is a colour, so it is accepted.
        Clic(Ctl(legende, "7"))
        Assert.Equal("7", Texte(f, "LblEncour"))
    End Sub

    <Fact>
    Public Sub Quitter_ferme_le_programme()
        If Relance() Then Return
        Dim f As Snooker.Form1 = Lance()
        AttendFin(Sub() Clic(Ctl(f, "ImgQuit")))
    End Sub

    <Fact>
    Public Sub La_demonstration_repart_quand_le_reste_passe_sous_100()
        If Relance() Then Return
        Dim f As Snooker.Form1 = Lance()
        ' 1E7E five times is 5 × 8 = 40, plus a red makes 41, and 147 - 41 = 106.
        Tape(f, "1E7E1E7E1E7E1E7E1E7E1E")
        Assert.Equal("RESTE :106", Texte(f, "LblRest"))
        Assert.Empty(Messages)
        ' The black takes the rest to 99, below 100. The message appears, and the frame starts
        ' again from 147 with score 0.
        Tape(f, "7E")
        Assert.Equal({"Fin de l'essai !"}, Messages)
        Assert.Equal("0", Texte(f, "LblScore1"))
        Assert.Equal("RESTE : 147", Texte(f, "LblRest"))
    End Sub

    <Fact>
    Public Sub TestValid_refuse_les_billes_qui_ne_sont_pas_dues()
        If Relance() Then Return
        Dim f As Snooker.Form1 = Lance()
        Tape(f, "2")                                 ' une rouge est due
        Assert.Equal("0", Texte(f, "LblEncour"))
        Tape(f, "1E1")                               ' puis une couleur
        Assert.Equal("0", Texte(f, "LblEncour"))
        Couleurs(f, 3, 2)                            ' puis la verte, et elle seule
        Tape(f, "24")
        Assert.Equal("0", Texte(f, "LblEncour"))
        Tape(f, "3")
        Assert.Equal("3", Texte(f, "LblEncour"))
    End Sub

    <Fact>
    Public Sub Le_reste_suit_les_couleurs_jusqu_a_zero_sur_la_noire()
        If Relance() Then Return
        Dim f As Snooker.Form1 = Lance()
        ' AuMessage fills these when the message box is raised, before the board is reset behind
        ' it.
        Dim reste As String = "", empochees As Integer, due As Integer, bille As Color
        AuMessage = Sub()                            ' l'écran derrière « Fin de l'essai ! »
                        reste = Texte(f, "LblRest")
                        empochees = CInt(Champ(f, "Cumulbillecolor"))
                        due = CInt(Champ(f, "Indexcolor"))
                        bille = CType(Ctl(f, "ImgBille").BackgroundImage, Bitmap).GetPixel(30, 30)
                    End Sub
        Fixe(f, "TabloEntrees", 14)                  ' la dernière rouge est empochée
        Fixe(f, "Billeajouer", 2)
        ' With the last red counted, the rest is only the 27 of the colours, nothing has been
        ' potted yet, and the colour worth 2 is due.
        Tape(f, "7E")
        Assert.Equal("RESTE :27", reste)
        Assert.Equal(0, empochees)
        Assert.Equal(2, due)
        ' With 2 due and nothing potted, 2E leaves 27 - 2 = 25 and makes 3 due.
        Couleurs(f, 2, 0)
        Tape(f, "2E")
        Assert.Equal("RESTE :25", reste)
        Assert.Equal(3, due)
        Assert.Equal(Color.FromArgb(16, 160, 48), bille)  ' la verte, qui vaut 3
        ' 20 already potted leaves 27 - 20 = 7, so the black brings the rest to 0.
        Couleurs(f, 7, 20)
        Tape(f, "7E")
        Assert.Equal("RESTE :0", reste)
    End Sub

    <Fact>
    Public Sub Pendant_les_couleurs_le_changement_de_main_et_la_faute_gardent_la_couleur_due()
        If Relance() Then Return
        Dim f As Snooker.Form1 = Lance()
        Dim due As Integer, jouer As Integer, score As String = ""
        AuMessage = Sub()
                        due = CInt(Champ(f, "Indexcolor"))
                        jouer = CInt(Champ(f, "Billeajouer"))
                        score = Texte(f, "LblScore1")
                    End Sub
        ' Colours phase with the ball worth 4 due and 9 already potted.
        Couleurs(f, 4, 9)
        ' * changes the hand, and 4 is still the ball accepted.
        Tape(f, "*4")
        Assert.Equal("4", Texte(f, "LblEncour"))
        ' A period and then 5 enter a 5-point foul.
        Tape(f, ".5")
        Assert.Equal("5", Texte(f, "LblEncour"))
        Tape(f, "E")
        ' Player 2 has the hand, so the foul gives 5 to player 1. The ball due stays 4 and a
        ' colour is still to be played.
        Assert.Equal("5", score)
        Assert.Equal(4, due)
        Assert.Equal(2, jouer)
    End Sub
End Class
