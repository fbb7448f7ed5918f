''' <summary>
''' Four-player scoreboard form whose layout comes from Ini\Survival.ini. Players are indexed 1 to 4
''' in every per-player array and control name.
''' </summary>
Public Class Form2
    'Definition et attribution variables
    Public Shared Property IniFile As String
    Public Shared Property PathImage As String
    Public Shared Property PathIni As String
    Public Shared Property PathFlag As String
    Public Shared Property Cheminorg As String
    Dim TabData As String()
    Dim CheminImage As String
    ''' <summary>
    ''' i is a form field used by every For loop here. A method called from inside such a loop that
    ''' also loops on i would change the outer loop's counter.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Holds 1 to 4; Init sets 1 and Validation wraps 4 back to 1. Index 0 of the per-player arrays
    ''' is never used.
    ''' </summary>
    Dim JoueurEnCours As Integer ' designe le joueur
    Dim Points(1) As Integer
    Dim Reprises(1) As Integer
    Dim Timeoutdispo(1) As Integer
    Dim DecTmpoEvo, TmpEvo As Integer
    ''' <summary>
    ''' Timeout length in seconds, set outside this form; PositChrono and Timer2_Tick multiply it by
    ''' 10 to count tenths.
    ''' </summary>
    Public Shared Property DureeTimeOut As Integer
    Public Shared Property TimeOutCpt As Integer
    Dim FlagChronoTO, FlagJeu, FlagTmpo As Boolean
    Dim PaChrono As Double
    ''' <summary>
    ''' TimeOrg is the match length in seconds, copied to TimeMatch by Init. NbTO is the number of
    ''' timeouts per player, and only five images per player exist to show them.
    ''' </summary>
    Public NbTO, TimeMatch, TimeOrg As Integer
    Public LblMiTan As String
    Public NumMiTan As Integer
    Public LblNbPoi As String
    Public DispoTO, EspaceTO As String
    Public AppliEnr As Boolean
    ''' <summary>
    ''' Number of validations an unregistered copy allows before Validation resets the board.
    ''' </summary>
    Protected Friend Const NbValidation As Integer = 12
    Dim CompteurSecu As Integer

#Region "Declaration variables settings"
    'Declaration ini des objets
    Dim PanelJoueur As Panel()
    Dim LocPNL() As String
    Dim SizPNL() As String
    Dim ColPNL() As String
    Dim BckColPanelA As String
    Dim MemSco(1) As String
    Dim LocScore, SizScore, ForColScoreB, BakColScoreB, ForColScoreJ, BakColScoreJ, FontScore As String
    Dim LocPhoto, SizPhoto As String
    Dim LocFlag, SizFlag As String
    Dim LocNom, SizNom, ForColNom, BakColNom, FontNom As String
    Dim LocTO, SizTO As String
    Dim TOPhoto As String
    Dim ColorPoinV, ColorPoinR As String
    ''' <summary>
    ''' Set to 1 by InitT1 once the clock shows 0:00; 0 after Init and after a half has been closed.
    ''' </summary>
    Dim StatutdePartie As Integer 'sert ctrl init et quit pendant match mi tmpo
#End Region

#Region "init et read ini"
    Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'ini des chemins
        Cheminorg = Application.StartupPath
        PathImage = Cheminorg & "\Images\"
        PathIni = Cheminorg & "\Ini\"
        PathFlag = Cheminorg & "\Flag\"
        IniFile = PathIni & "Survival.ini"
        Init()
        ' Maximizing after Init means the LOCATION and SIZE read for ME only set the bounds used
        ' when the window is restored.
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Public Sub Init()
        'methode : init / initialise
        JoueurEnCours = 1
        ' ReDim (4) gives indices 0..4 so players can be indexed 1..4. These arrays must exist
        ' before Read_pool stores the PNLOBJETS values into LocPNL, SizPNL and ColPNL.
        Points = Nothing : ReDim Points(4)
        Reprises = Nothing : ReDim Reprises(4)
        Timeoutdispo = Nothing : ReDim Timeoutdispo(4)
        PanelJoueur = Nothing : ReDim PanelJoueur(4)
        MemSco = Nothing : ReDim MemSco(4)
        LocPNL = Nothing : ReDim LocPNL(4)
        SizPNL = Nothing : ReDim SizPNL(4)
        ColPNL = Nothing : ReDim ColPNL(4)
        ' Read_pool must run first: ConfigJoueur, Gereto and IndicJoueur all parse the strings it
        ' reads.
        Read_pool()
        ConfigJoueur()
        BtnDebut.Text = LblMiTan ' initialise le texte du Bt
        LblNbPoin.Text = LblNbPoi ' initialise le nombre de point
        ColorPoinV = "0,200,0" ' couleur de la temporisation
        ColorPoinR = "200,0,0" ' couleur de la temporisation
        PositChrono() 'redimensionne le masque opacite 50 pour faire le chrono
        Gereto() ' position les to
        ' TOVisi must follow Gereto, which hides all twenty timeout images.
        TOVisi() 'met les to a visibles si l'on en met plusieurs
        IndicJoueur() 'indique le joueur actif
        TmpEvo = 0 ' init du cpt de tmp evo score
        FlagTmpo = False
        TimeOutCpt = 0 ' raz du cpt de tmp to chrono
        FlagChronoTO = False
        StatutdePartie = 0 ' est ce que le form2 doit eventuellement se fermer ou pas
        'affectation selon to chaque managers the time out available
        CompteurSecu = 0
        For i = 1 To 4
            Timeoutdispo(i) = NbTO
        Next
        ' InitT1 formats TimeMatch rather than its argument, so TimeMatch must be set before the
        ' clock text below.
        TimeMatch = TimeOrg
        ' The timer runs from here, but Timer1_Tick returns at once until BtnDebut sets FlagJeu,
        ' so the clock stays frozen after every Init.
        Timer1.Interval = 1000 ' une seconde comme base du timer principal
        Timer1.Start()
        LblHorloge.Text = InitT1(TimeOrg)
        FlagJeu = False
        ' Timer2 ticks every tenth of a second and TimeOutCpt counts those tenths; it stays
        ' stopped until StSpChrono.
        Timer2.Interval = 100
        Timer2.Stop()
        'activecontrol sur label 1 donc enleve le focus de ce qui stoppait la prise en compte des keypress
        ActiveControl = Label1
        Me.Focus()
    End Sub
    Private Sub Read_pool()
        Try
            If Not IO.File.Exists(IniFile) Then
                MessageBox.Show(IniFile & " Absent !")
                Exit Sub
            Else
                'on rentre dans le ini
                Using MyStreamReader As IO.StreamReader = IO.File.OpenText(IniFile)

                    'Declaration des variables
                    Dim ln As String, Propriete As String = "", Sub1 As String = "", Vals As String = ""

                    'lecture
                    Do
                        ' Propriete is cleared on every line so a section header line does not
                        ' reapply the previous property.
                        Propriete = "" : Vals = ""
                        ln = MyStreamReader.ReadLine
                        ' Lines of two characters or fewer are skipped. This also covers the
                        ' Nothing returned at end of file, since Len(Nothing) is 0.
                        If Len(ln) > 2 Then
                            If Mid(ln, 1, 1) <> "#" Then

                                If Mid(ln, 1, 1) = "[" Then
                                    ' A "[Name]" line sets the section for all following lines
                                    ' until the next header; the text between the brackets is
                                    ' kept, so "[ME]" gives "ME".
                                    Sub1 = Mid(ln, 2, ln.IndexOf("]") - 1).Trim
                                Else
                                    ' Keys need one character, normally a space, between the name
                                    ' and '='. "Size = 10,20" gives Propriete "Size" and Vals "
                                    ' 10,20", while "Size=10,20" would give "Siz".
                                    Propriete = Mid(ln, 1, ln.IndexOf("=") - 1).Trim
                                    Vals = Mid(ln, ln.IndexOf("=") + 2, Len(ln))
                                End If

                                If Propriete <> "" Then
                                    ' ME applies to the form itself. PNLOBJETS only stores strings
                                    ' that ConfigJoueur, Gereto and IndicJoueur parse later. Any
                                    ' other section name is looked up as a control name.
                                    If UCase(Sub1) = "ME" Then 'sub de la form : caracteristiques de cette form
                                        Select Case UCase(Propriete)
                                            Case "LOCATION"
                                                Explode(Vals, ",")
                                                'Ini locationform
                                                Me.Location = New Point(TabData(0), TabData(1))
                                            Case "SIZE"
                                                Explode(Vals, ",")
                                                'ini du Size
                                                Me.Size = New Size(TabData(0), TabData(1))
                                            Case "BACKCOLOR"
                                                Explode(Vals, ",")
                                                '(listage => reprise de la couleur de fond Pfond)
                                                Me.BackColor = Color.FromArgb(TabData(0), TabData(1), TabData(2))
                                            Case "PICTURE" 'Ini Picture
                                                CheminImage = Cheminorg & "\" & Vals
                                                If IO.File.Exists(CheminImage) Then
                                                    Me.BackgroundImage = Bitmap.FromFile(CheminImage)
                                                    Me.BackgroundImageLayout = ImageLayout.Stretch
                                                End If
                                            Case "TMPOAVSCO"
                                                ' Number of Timer1 ticks, in seconds, that a score
                                                ' change stays displayed before RetourScore.
                                                DecTmpoEvo = Vals
                                        End Select
                                    Else
                                        If UCase(Sub1) = "PNLOBJETS" Then 'la sub pour les panels des joueurs
                                            Select Case UCase(Propriete)
                                                'panel 1
                                                Case "LOCATIONPANEL1" : LocPNL(1) = Vals
                                                Case "SIZEPANEL1" : SizPNL(1) = Vals
                                                Case "BACKCOLORPANEL1" : ColPNL(1) = Vals
                                                    'panel 2
                                                Case "LOCATIONPANEL2" : LocPNL(2) = Vals
                                                Case "SIZEPANEL2" : SizPNL(2) = Vals
                                                Case "BACKCOLORPANEL2" : ColPNL(2) = Vals
                                                    'panel 3
                                                Case "LOCATIONPANEL3" : LocPNL(3) = Vals
                                                Case "SIZEPANEL3" : SizPNL(3) = Vals
                                                Case "BACKCOLORPANEL3" : ColPNL(3) = Vals
                                                    'panel 4
                                                Case "LOCATIONPANEL4" : LocPNL(4) = Vals
                                                Case "SIZEPANEL4" : SizPNL(4) = Vals
                                                Case "BACKCOLORPANEL4" : ColPNL(4) = Vals
                                                    'score
                                                Case "LOCATIONSCORE" : LocScore = Vals
                                                Case "SIZESCORE" : SizScore = Vals
                                                Case "BACKCOLORSCOREB" : BakColScoreB = Vals
                                                Case "FORECOLORSCOREB" : ForColScoreB = Vals
                                                Case "BACKCOLORSCOREJ" : BakColScoreJ = Vals
                                                Case "FORECOLORSCOREJ" : ForColScoreJ = Vals
                                                Case "FONTSCORE" : FontScore = Vals
                                                Case "LOCATIONPHOTO" : LocPhoto = Vals
                                                Case "SIZEPHOTO" : SizPhoto = Vals
                                                Case "LOCATIONFLAG" : LocFlag = Vals
                                                Case "SIZEFLAG" : SizFlag = Vals
                                                Case "LOCATIONNOM" : LocNom = Vals
                                                Case "SIZENOM" : SizNom = Vals
                                                Case "FORECOLORNOM" : ForColNom = Vals
                                                Case "BACKCOLORNOM" : BakColNom = Vals
                                                Case "FONTNOM" : FontNom = Vals
                                                Case "LOCATIONTO" : LocTO = Vals
                                                Case "SIZETO" : SizTO = Vals
                                                Case "PICTURETO" : TOPhoto = Vals
                                                Case "BACKCOLORPANELACTIF" : BckColPanelA = Vals
                                            End Select

                                        Else 'toutes les autres sub
                                            'ici ts les objets qui sont comme si c'etait les ini de la form donc gestion tronc commun

                                            Select Case UCase(Propriete)
                                                Case "LOCATION"
                                                    Explode(Vals, ",")
                                                    ' Me.Controls(name) finds only controls placed
                                                    ' directly on the form. A section naming a control
                                                    ' inside Panel1..Panel4, or an unknown name, yields
                                                    ' Nothing, and the exception ends the whole read at
                                                    ' the Catch.
                                                    Me.Controls(Sub1).Location = New Point(TabData(0), TabData(1))
                                                Case "SIZE"
                                                    Explode(Vals, ",")
                                                    Me.Controls(Sub1).Size = New Size(TabData(0), TabData(1))
                                                Case "BORDERSTYLE"
                                                Case "TEXTALIGN"
                                                Case "FORECOLOR"
                                                    Explode(Vals, ",")
                                                    Me.Controls(Sub1).ForeColor = Color.FromArgb(TabData(0), TabData(1), TabData(2))
                                                Case "BACKCOLOR"
                                                    ' Only the exact text "0,0,0" after trimming gives
                                                    ' Transparent; "0, 0, 0" with spaces goes to
                                                    ' FromArgb as black.
                                                    If Vals.Trim = "0,0,0" Then
                                                        Me.Controls(Sub1).BackColor = System.Drawing.Color.Transparent
                                                    Else
                                                        Explode(Vals.Trim, ",")
                                                        Me.Controls(Sub1).BackColor = Color.FromArgb(TabData(0), TabData(1), TabData(2))
                                                    End If
                                                Case "TEXT"
                                                    Me.Controls(Sub1).Text = Vals
                                                Case "FONT"
                                                    ' myStyle keeps its default FontStyle.Regular when
                                                    ' the third field is neither GRAS nor NORMAL. The
                                                    ' value needs at least three comma-separated fields,
                                                    ' as in "Arial, 24, gras".
                                                    Dim myStyle As FontStyle
                                                    Explode(Vals, ",")
                                                    If UCase(TabData(2).Trim) = "GRAS" Then
                                                        myStyle = FontStyle.Bold
                                                    ElseIf UCase(TabData(2).Trim) = "NORMAL" Then
                                                        myStyle = FontStyle.Regular
                                                    End If
                                                    Me.Controls(Sub1).Font = New Font(TabData(0).Trim, CInt(TabData(1)), myStyle)
                                                Case "VISIBLE"
                                                    Me.Controls(Sub1).Visible = Vals
                                                Case "PICTURE"
                                                    If IO.File.Exists(Cheminorg & "\" & Vals) Then
                                                        Me.Controls(Sub1).BackgroundImage = Bitmap.FromFile(Cheminorg & "\" & Vals)
                                                        Me.Controls(Sub1).BackgroundImageLayout = ImageLayout.Stretch
                                                    End If
                                            End Select
                                        End If 'fin de testing sur les value du readline du ini
                                    End If 'fin de la subroutine (form et les autres)
                                End If 'fin du trt si propriete <> rien SOUPLESSE!!!
                            End If 'fin du trt si ln de lecture n est pas encore et toujours 1 commentaire

                        End If ' fin du trt si long de ine line >2
                    Loop Until ln Is Nothing

                    'Fin de la readln du ini
                End Using 'fermeture du stream
            End If 'si absence du ini
        Catch ex As Exception
            ' Any error stops reading at that line; settings applied before it remain and all
            ' later lines are ignored.
            MessageBox.Show("Une erreur est apparue à la lecture du fichier .ini!", "ERREUR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
#End Region

#Region "decoupage ini lines"
    Private Sub Me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case Asc(e.KeyChar)
            Case 8 : RazChrono()
            Case 13 : Validation()
            Case 27 '
            Case 32 '
            Case 42 : StSpChrono()
            Case 43 : EvoScore(1) 'normal
            Case 45 : EvoScore(-1) 'minus
            Case 46 '
            Case 47 '
            Case 48 '0 pave numerique
            Case 49 '1
            Case 50 '2
            Case 51 '3
            Case 52 '4
            Case 53 '5
            Case 54 '6
            Case 55 '7
            Case 56 '8
            Case 57 '9 pave numerique
            Case 28 '
            Case 29 '
            Case 30 '
            Case 31 '
            Case 33 '
            Case 34 '
            Case 35 '
            Case 36 '
            Case 37 '
            Case 38 '
            Case 39 '
            Case 40 '
            Case 41 '
            Case 44 '
        End Select
        ActiveControl = Label1 'sinon il reste dans le dernier objet sur lequel on a clique avant la saisie sur le clvier..
        Me.Focus()
    End Sub
    ''' <summary>
    ''' The result goes to the field TabData, which every call replaces, so callers must read what
    ''' they need before the next Explode. Split keeps the spaces around each field: "Arial, 24,
    ''' gras" gives "Arial", " 24", " gras".
    ''' </summary>
    Public Sub Explode(ByVal chaine As String, ByVal sep As String)
        TabData = Split(chaine, sep)
    End Sub
#End Region

#Region "METHODES"
    'on ajoute un controle pour raccourcir le process de validation : 12
    'val = definira quand le nom passera (et aussi la photo)
    'chaque fois que l'on passe un nom pour un joueur, le compteur s incremente de 1.. plafond = 10
    Private Sub Validation()
        'nouvelle gestion de la validation
        'si match debute :
        'si MiTempsStt=1 alors Je lui affiche si 2eme Terminee etc..
        If StatutdePartie = 1 And JoueurEnCours = 4 Then
            Timer1.Stop()
            If NumMiTan = 1 Then
                MessageBox.Show("FIN DE LA MI-TEMPS")
            ElseIf NumMiTan = 2 Then
                MessageBox.Show("FIN DE LA PARTIE")
            End If
            FlagChronoTO = False 'pour pas que le :hrono TO ne continue apres la fin du match
            ' JoueurEnCours stays 4 here; the next Validation wraps it back to 1.
            StatutdePartie = 0
            If FlagTmpo Then RetourScore()
            Form1.savescore()
        Else
            If JoueurEnCours = 4 Then
                JoueurEnCours = 0
            End If
            'ca il faut le conserver quoiqui'ilarrive
            'joueur en cours avec 4 manager
            JoueurEnCours += 1
            IndicJoueur()
        End If
        ' Every call counts, including the end-of-half branch and the calls MaskTO makes when
        ' timeouts run out.
        If AppliEnr = False Then CompteurSecu += 1 ' on incremente le compteur de 1 lorsaue nom du joueur => validation avec la touche entree
        'controle : appli demo
        If CompteurSecu > NbValidation And Not AppliEnr Then
            MessageBox.Show("Fin de l'essai", "DEMONSTRATION SURVIVAL")
            If FlagTmpo Then RetourScore()
            Init()
        End If 'fin du controle version demo
    End Sub
    Private Sub IndicJoueur()
        For i = 1 To 4
            ' Panels are found by the names "Panel1" to "Panel4" among the form's direct controls,
            ' so they must keep those names and stay on the form itself.
            With Me.Controls("Panel" & i)
                If i = JoueurEnCours Then
                    'panel actif
                    Explode(BckColPanelA.Trim, ",")
                Else
                    Explode(ColPNL(i).Trim, ",")
                End If
                .BackColor = Color.FromArgb(TabData(0), TabData(1), TabData(2))
            End With
        Next
    End Sub
    ''' <summary>
    ''' IncDecScore is 1 for a point to the current player and -1 to take it back; any value other
    ''' than 1 is treated as -1.
    ''' </summary>
    Private Sub EvoScore(ByVal IncDecScore As Integer)
        'methode d'affectation du score : IncDecScore: variable significative 1--> increment inc -1 --> decrement
        ' Les totaux reviennent avant une nouvelle évolution, si la précédente est encore affichée
        If FlagTmpo Then RetourScore()
        'si le score est vide on l'initialise à 0
        If LblScore1.Text = "" Then LblScore1.Text = "0"
        If LblScore2.Text = "" Then LblScore2.Text = "0"
        If LblScore3.Text = "" Then LblScore3.Text = "0"
        If LblScore4.Text = "" Then LblScore4.Text = "0"
        'on prend dans sa var memoire de score MemScoJoueur
        MemSco(1) = IIf(MemSco(1) <> "" Or MemSco(1) <> "0", LblScore1.Text, "0").ToString
        MemSco(2) = IIf(MemSco(2) <> "" Or MemSco(2) <> "0", LblScore2.Text, "0").ToString
        MemSco(3) = IIf(MemSco(3) <> "" Or MemSco(3) <> "0", LblScore3.Text, "0").ToString
        MemSco(4) = IIf(MemSco(4) <> "" Or MemSco(4) <> "0", LblScore4.Text, "0").ToString

        'variables couleurs temporaires
        Dim ForCoCouleurV(3), ForCoCouleurR(3) As String
        'traite les 2 variables et met au bon endroit vert et rouge pour saffecter aux autres joueurs 
        Dim varColV As String = IIf(IncDecScore = 1, ColorPoinV, ColorPoinR).ToString
        Dim varColR As String = IIf(IncDecScore = 1, ColorPoinR, ColorPoinV).ToString
        'tab des couleurs vertes et rouges des to et des scores => on met vert ds coul vert et vice versa....
        'gerer selon incdecscore //pour boulot sur score et TO ....
        Explode(varColV, ",") 'gere les couleurs des to et scores (vert si increment de 1)
        ' ForCoCouleurV and ForCoCouleurR are used at 1..3; element 0 stays empty.
        For i = 1 To 3
            ForCoCouleurV(i) = TabData(i - 1)
        Next
        Explode(varColR, ",") 'gere les autres couleurs des to et scores (rouge si increment de 1)
        For i = 1 To 3
            ForCoCouleurR(i) = TabData(i - 1)
        Next
        'affectations des valeurs du score de chaque joueur et action sur les to couleurs triggers:coul++;chif--...,score : coul TO++ : on met a jour le label où le jeu est detecté via la memoire ?
        Dim IncDecI, IncDecD As String
        ' The current player gets +3 and each of the other three -1, or -3 and +1 on a minus, so
        ' the sum of the four totals never changes. With 10,10,10,10 and player 2 active, '+'
        ' gives 9,13,9,9.
        IncDecI = IIf(IncDecScore = 1, "3", "-3").ToString 'joueur increment,  decrement pour tts les autres
        IncDecD = IIf(IncDecScore = 1, "-1", "1").ToString
        For i = 1 To 4
            If i <> JoueurEnCours Then
                Select Case i
                    Case 1 ' sur tous les joueurs sauf celui qui est en cours
                        LblScore1.Text = IncDecD ' on increment le score du joueur concerné
                        LblScore1.ForeColor = Color.FromArgb(ForCoCouleurR(1), ForCoCouleurR(2), ForCoCouleurR(3))
                        MemSco(1) = (CInt(MemSco(1)) + CInt(IncDecD)).ToString
                    Case 2
                        LblScore2.Text = IncDecD
                        LblScore2.ForeColor = Color.FromArgb(ForCoCouleurR(1), ForCoCouleurR(2), ForCoCouleurR(3))
                        MemSco(2) = (CInt(MemSco(2)) + CInt(IncDecD)).ToString
                    Case 3
                        LblScore3.Text = IncDecD
                        LblScore3.ForeColor = Color.FromArgb(ForCoCouleurR(1), ForCoCouleurR(2), ForCoCouleurR(3))
                        MemSco(3) = (CInt(MemSco(3)) + CInt(IncDecD)).ToString
                    Case 4
                        LblScore4.Text = IncDecD
                        LblScore4.ForeColor = Color.FromArgb(ForCoCouleurR(1), ForCoCouleurR(2), ForCoCouleurR(3))
                        MemSco(4) = (CInt(MemSco(4)) + CInt(IncDecD)).ToString
                End Select
            Else
                'sur le joueur en cours
                Select Case JoueurEnCours
                    Case 1 ' sur les joueurs
                        LblScore1.Text = IncDecI ' on increment le score du joueur concerné
                        LblScore1.ForeColor = Color.FromArgb(ForCoCouleurV(1), ForCoCouleurV(2), ForCoCouleurV(3))
                        MemSco(1) = (CInt(MemSco(1)) + CInt(IncDecI)).ToString
                    Case 2
                        LblScore2.Text = IncDecI
                        LblScore2.ForeColor = Color.FromArgb(ForCoCouleurV(1), ForCoCouleurV(2), ForCoCouleurV(3))
                        MemSco(2) = (CInt(MemSco(2)) + CInt(IncDecI)).ToString
                    Case 3
                        LblScore3.Text = IncDecI
                        LblScore3.ForeColor = Color.FromArgb(ForCoCouleurV(1), ForCoCouleurV(2), ForCoCouleurV(3))
                        MemSco(3) = (CInt(MemSco(3)) + CInt(IncDecI)).ToString
                    Case 4
                        LblScore4.Text = IncDecI
                        LblScore4.ForeColor = Color.FromArgb(ForCoCouleurV(1), ForCoCouleurV(2), ForCoCouleurV(3))
                        MemSco(4) = (CInt(MemSco(4)) + CInt(IncDecI)).ToString
                End Select
            End If
        Next
        'methode de gestion de la temporisation fut ce 5 secondes avant la reapparition du score d'origine 
        FlagTmpo = True
        ' While the last players finish the half at 0:00, Timer1 runs again to bring the totals back.
        If StatutdePartie = 1 Then Timer1.Start()
        TmpEvo = 0 'avant raz on va aussi stopper le chrono TO dur 10min, a 'instant T
        ' Scoring ends the timeout countdown: with the flag false, Timer2 ticks do nothing even
        ' though Timer2 itself keeps running. The count starts again from zero at the next
        ' StSpChrono.
        FlagChronoTO = False
        TimeOutCpt = 0 ' raz du cpt de tmp to chrono
    End Sub
    Private Sub RetourScore()
        ' ici je remets le score en place
        '1 et 3 sont pair
        Explode(ForColScoreB, ",")
        LblScore1.Text = MemSco(1)
        LblScore1.ForeColor = Color.FromArgb(TabData(0), TabData(1), TabData(2))
        LblScore3.Text = MemSco(3)
        LblScore3.ForeColor = Color.FromArgb(TabData(0), TabData(1), TabData(2))
        '2 et 4 sont impair
        Explode(ForColScoreJ, ",")
        LblScore2.Text = MemSco(2)
        LblScore2.ForeColor = Color.FromArgb(TabData(0), TabData(1), TabData(2))
        LblScore4.Text = MemSco(4)
        LblScore4.ForeColor = Color.FromArgb(TabData(0), TabData(1), TabData(2))
        FlagTmpo = False
    End Sub
#End Region

#Region "controles IHM plmu et miu + pct valid"
    Private Sub ImgPlusUn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImgPlusUn.Click
        'on est sr que c est Touche Entree
        FlagChronoTO = False 'pour pas que le :hrono TO ne continue apres la fin du match
        TimeOutCpt = 0 ' raz du cpt de tmp to chrono
        EvoScore(1)
    End Sub
    Private Sub ImgMoinsUn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImgMoinsUn.Click
        'on est sr que c est Touche Bypasse!
        EvoScore(-1)
    End Sub
    Private Sub PctValid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PctValid.Click
        'on decide de passer au joueur suivant
        Validation()
    End Sub
#End Region

#Region "controles home et TimeOut"
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick 'detection evo score
        If Not FlagJeu Then Exit Sub
        ' DecTmpoEvo must be at least 1: TmpEvo is raised before the comparison, so a value of 0
        ' never brings the totals back.
        If FlagTmpo Then
            TmpEvo += 1
            If TmpEvo = DecTmpoEvo Then RetourScore()
        End If
        ' At zero the clock stops, once a score change on display has given way to the totals;
        ' InitT1 below then sees 0:00 and sets StatutdePartie to 1. Init starts Timer1 again.
        If TimeMatch > 0 Then
            TimeMatch -= 1
        ElseIf Not FlagTmpo Then
            Timer1.Stop()
        End If
        LblHorloge.Text = InitT1(TimeMatch)
    End Sub
    ''' <summary>
    ''' Formats TimeMatch as minutes and two-digit seconds, so 125 gives "2 : 05". Showing 0:00 also
    ''' marks the half as finished through StatutdePartie, so a TimeOrg of 0 ends it during Init.
    ''' </summary>
    Private Function InitT1(ByVal timaff As Integer) As String
        'le temps avance : donc decreser les minutes et les secondes
        Dim varm, vars As Double
        Dim varchaine, varsp As String
        varm = (TimeMatch) \ 60 'secondes en minutes qz en numerique 
        vars = (TimeMatch) - (varm * 60) ' secondes restantes 
        'si lvar s de retour est < a 10 soit un chiffre alors on met varsp=0 sinon on met vars.tostring
        varsp = If(Len(vars.ToString) < 2, "0", "")
        ' var chaine contient ms maintenant sensée etre au bon foramt
        varchaine = varm.ToString & " : " & varsp & vars.ToString
        If varm = 0 And vars = 0 Then StatutdePartie = 1
        Return varchaine
    End Function
    '-----------------------------------------------
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If FlagChronoTO Then
            TimeOutCpt += 1
            If TimeOutCpt < DureeTimeOut * 10 Then
                ' The mask grows PaChrono pixels per tick and covers the whole bar after
                ' DureeTimeOut*10 ticks, because PositChrono sized the bar to that multiple.
                PictMasque.Width = CInt(PaChrono) * TimeOutCpt
                PictMasque.Text = (TimeOutCpt \ 10).ToString
                LblTimTO.Text = (((DureeTimeOut * 10 - TimeOutCpt) \ 10) + 1).ToString 'concerne seconde par seconde
            Else
                ' An expired timeout is charged to the player holding the turn. Resetting the
                ' count to 0 while FlagChronoTO stays true starts the next countdown at once.
                MaskTO()
                If TimeOutCpt = DureeTimeOut * 10 Then
                    TimeOutCpt = 0
                End If
            End If 'fin du trt si Timeout echu
        End If 'fin du trt cntrl visible faux
    End Sub
    ''' <summary>
    ''' Hides the image whose number equals the timeouts left, so they disappear from the last one
    ''' down. Counts above 5 hide nothing because each player has five images. When none remain, the
    ''' turn passes.
    ''' </summary>
    Private Sub MaskTO()
        'pas de gestion si le nombre de TOS < à ggs => surtout pour toimages
        Select Case JoueurEnCours
            Case 1
                If Timeoutdispo(JoueurEnCours) = 5 Then ImaTO15.Visible = False
                If Timeoutdispo(JoueurEnCours) = 4 Then ImaTO14.Visible = False
                If Timeoutdispo(JoueurEnCours) = 3 Then ImaTO13.Visible = False
                If Timeoutdispo(JoueurEnCours) = 2 Then ImaTO12.Visible = False
                If Timeoutdispo(JoueurEnCours) = 1 Then ImaTO11.Visible = False
            Case 2
                If Timeoutdispo(JoueurEnCours) = 5 Then ImaTO25.Visible = False
                If Timeoutdispo(JoueurEnCours) = 4 Then ImaTO24.Visible = False
                If Timeoutdispo(JoueurEnCours) = 3 Then ImaTO23.Visible = False
                If Timeoutdispo(JoueurEnCours) = 2 Then ImaTO22.Visible = False
                If Timeoutdispo(JoueurEnCours) = 1 Then ImaTO21.Visible = False
            Case 3
                If Timeoutdispo(JoueurEnCours) = 5 Then ImaTO35.Visible = False
                If Timeoutdispo(JoueurEnCours) = 4 Then ImaTO34.Visible = False
                If Timeoutdispo(JoueurEnCours) = 3 Then ImaTO33.Visible = False
                If Timeoutdispo(JoueurEnCours) = 2 Then ImaTO32.Visible = False
                If Timeoutdispo(JoueurEnCours) = 1 Then ImaTO31.Visible = False
            Case 4
                If Timeoutdispo(JoueurEnCours) = 5 Then ImaTO45.Visible = False
                If Timeoutdispo(JoueurEnCours) = 4 Then ImaTO44.Visible = False
                If Timeoutdispo(JoueurEnCours) = 3 Then ImaTO43.Visible = False
                If Timeoutdispo(JoueurEnCours) = 2 Then ImaTO42.Visible = False
                If Timeoutdispo(JoueurEnCours) = 1 Then ImaTO41.Visible = False
        End Select
        Timeoutdispo(JoueurEnCours) -= 1
        'controle : si les to=0 pas d autre choix que de passer au joueur suivant si on en etait encore aux timeout regle
        If Timeoutdispo(JoueurEnCours) <= 0 Then Validation()
    End Sub
    ''' <summary>
    ''' Places the five timeout images of each player from LocTO and SizTO, spaced by the image size
    ''' plus EspaceTO: rightwards for "H", downwards for "V". The images are children of their
    ''' panel, so all four players share the same offsets within their own panel. LocTO "10,20",
    ''' SizTO "30,25", EspaceTO "5" and "H" give x = 10, 45, 80, 115, 150 at y = 20.
    ''' </summary>
    Public Sub Gereto()
        'gestion des to sur la form: their number and positions par joueurs 4/5 etc..ou sur une seule ligne si appliTO
        Dim PosTO(2), TailleTO(2) As Integer
        Explode(LocTO, ",")
        PosTO(0) = TabData(0)
        PosTO(1) = TabData(1)
        Explode(SizTO, ",")
        TailleTO(0) = TabData(0)
        TailleTO(1) = TabData(1)
        Dim CalculV, CalculH As Integer
        'si h : le increment donne un dvpt horizontal to la position verticale est equivalente on gere dejhe
        If DispoTO = "H" Then
            CalculH = TailleTO(0) + CInt(EspaceTO)
            CalculV = 0
        ElseIf DispoTO = "V" Then ' le deuxieme chgt innovant (logique) making dcrait deviner l image pour en tenir compte..
            CalculV = TailleTO(1) + CInt(EspaceTO)
            CalculH = 0
        End If
        Dim flagPhoTo As Boolean = False
        If IO.File.Exists(Cheminorg & "\" & TOPhoto) Then flagPhoTo = True
        'pas teste en grandeurs ds le read_ini
        ImaTO11.Location = New Point(PosTO(0), PosTO(1))
        ImaTO11.Size = New Size(TailleTO(0), TailleTO(1))
        ' All images start hidden; TOVisi then shows as many as NbTO.
        ImaTO11.Visible = False
        ImaTO11.BackgroundImageLayout = ImageLayout.Stretch
        ImaTO12.Location = New Point(PosTO(0) + CalculH, PosTO(1) + CalculV)
        ImaTO12.Size = New Size(TailleTO(0), TailleTO(1))
        ImaTO12.Visible = False
        ImaTO12.BackgroundImageLayout = ImageLayout.Stretch
        ImaTO13.Location = New Point(PosTO(0) + (CalculH * 2), PosTO(1) + (CalculV * 2))
        ImaTO13.Size = New Size(TailleTO(0), TailleTO(1))
        ImaTO13.Visible = False
        ImaTO13.BackgroundImageLayout = ImageLayout.Stretch
        ImaTO14.Location = New Point(PosTO(0) + (CalculH * 3), PosTO(1) + (CalculV * 3))
        ImaTO14.Size = New Size(TailleTO(0), TailleTO(1))
        ImaTO14.Visible = False
        ImaTO14.BackgroundImageLayout = ImageLayout.Stretch
        ImaTO15.Location = New Point(PosTO(0) + (CalculH * 4), PosTO(1) + (CalculV * 4))
        ImaTO15.Size = New Size(TailleTO(0), TailleTO(1))
        ImaTO15.Visible = False
        ImaTO15.BackgroundImageLayout = ImageLayout.Stretch
        ImaTO21.Location = New Point(PosTO(0), PosTO(1))
        ImaTO21.Size = New Size(TailleTO(0), TailleTO(1))
        ImaTO21.Visible = False
        ImaTO21.BackgroundImageLayout = ImageLayout.Stretch
        ImaTO22.Location = New Point(PosTO(0) + CalculH, PosTO(1) + CalculV)
        ImaTO22.Size = New Size(TailleTO(0), TailleTO(1))
        ImaTO22.Visible = False
        ImaTO22.BackgroundImageLayout = ImageLayout.Stretch
        ImaTO23.Location = New Point(PosTO(0) + (CalculH * 2), PosTO(1) + (CalculV * 2))
        ImaTO23.Size = New Size(TailleTO(0), TailleTO(1))
        ImaTO23.Visible = False
        ImaTO23.BackgroundImageLayout = ImageLayout.Stretch
        ImaTO24.Location = New Point(PosTO(0) + (CalculH * 3), PosTO(1) + (CalculV * 3))
        ImaTO24.Size = New Size(TailleTO(0), TailleTO(1))
        ImaTO24.Visible = False
        ImaTO24.BackgroundImageLayout = ImageLayout.Stretch
        ImaTO25.Location = New Point(PosTO(0) + (CalculH * 4), PosTO(1) + (CalculV * 4))
        ImaTO25.Size = New Size(TailleTO(0), TailleTO(1))
        ImaTO25.Visible = False
        ImaTO25.BackgroundImageLayout = ImageLayout.Stretch
        ImaTO31.Location = New Point(PosTO(0), PosTO(1))
        ImaTO31.Size = New Size(TailleTO(0), TailleTO(1))
        ImaTO31.Visible = False
        ImaTO31.BackgroundImageLayout = ImageLayout.Stretch
        ImaTO32.Location = New Point(PosTO(0) + CalculH, PosTO(1) + CalculV)
        ImaTO32.Size = New Size(TailleTO(0), TailleTO(1))
        ImaTO32.Visible = False
        ImaTO32.BackgroundImageLayout = ImageLayout.Stretch
        ImaTO33.Location = New Point(PosTO(0) + (CalculH * 2), PosTO(1) + (CalculV * 2))
        ImaTO33.Size = New Size(TailleTO(0), TailleTO(1))
        ImaTO33.Visible = False
        ImaTO33.BackgroundImageLayout = ImageLayout.Stretch
        ImaTO34.Location = New Point(PosTO(0) + (CalculH * 3), PosTO(1) + (CalculV * 3))
        ImaTO34.Size = New Size(TailleTO(0), TailleTO(1))
        ImaTO34.Visible = False
        ImaTO34.BackgroundImageLayout = ImageLayout.Stretch
        ImaTO35.Location = New Point(PosTO(0) + (CalculH * 4), PosTO(1) + (CalculV * 4))
        ImaTO35.Size = New Size(TailleTO(0), TailleTO(1))
        ImaTO35.Visible = False
        ImaTO35.BackgroundImageLayout = ImageLayout.Stretch
        ImaTO41.Location = New Point(PosTO(0), PosTO(1))
        ImaTO41.Size = New Size(TailleTO(0), TailleTO(1))
        ImaTO41.Visible = False
        ImaTO41.BackgroundImageLayout = ImageLayout.Stretch
        ImaTO42.Location = New Point(PosTO(0) + CalculH, PosTO(1) + CalculV)
        ImaTO42.Size = New Size(TailleTO(0), TailleTO(1))
        ImaTO42.Visible = False
        ImaTO42.BackgroundImageLayout = ImageLayout.Stretch
        ImaTO43.Location = New Point(PosTO(0) + (CalculH * 2), PosTO(1) + (CalculV * 2))
        ImaTO43.Size = New Size(TailleTO(0), TailleTO(1))
        ImaTO43.Visible = False
        ImaTO43.BackgroundImageLayout = ImageLayout.Stretch
        ImaTO44.Location = New Point(PosTO(0) + (CalculH * 3), PosTO(1) + (CalculV * 3))
        ImaTO44.Size = New Size(TailleTO(0), TailleTO(1))
        ImaTO44.Visible = False
        ImaTO44.BackgroundImageLayout = ImageLayout.Stretch
        ImaTO45.Location = New Point(PosTO(0) + (CalculH * 4), PosTO(1) + (CalculV * 4))
        ImaTO45.Size = New Size(TailleTO(0), TailleTO(1))
        ImaTO45.Visible = False
        ImaTO45.BackgroundImageLayout = ImageLayout.Stretch
        ' Each image gets its own Bitmap loaded from the file.
        If flagPhoTo = True Then
            ImaTO11.BackgroundImage = Bitmap.FromFile(Cheminorg & "\" & TOPhoto)
            ImaTO12.BackgroundImage = Bitmap.FromFile(Cheminorg & "\" & TOPhoto)
            ImaTO13.BackgroundImage = Bitmap.FromFile(Cheminorg & "\" & TOPhoto)
            ImaTO14.BackgroundImage = Bitmap.FromFile(Cheminorg & "\" & TOPhoto)
            ImaTO15.BackgroundImage = Bitmap.FromFile(Cheminorg & "\" & TOPhoto)
            ImaTO21.BackgroundImage = Bitmap.FromFile(Cheminorg & "\" & TOPhoto)
            ImaTO22.BackgroundImage = Bitmap.FromFile(Cheminorg & "\" & TOPhoto)
            ImaTO23.BackgroundImage = Bitmap.FromFile(Cheminorg & "\" & TOPhoto)
            ImaTO24.BackgroundImage = Bitmap.FromFile(Cheminorg & "\" & TOPhoto)
            ImaTO25.BackgroundImage = Bitmap.FromFile(Cheminorg & "\" & TOPhoto)
            ImaTO31.BackgroundImage = Bitmap.FromFile(Cheminorg & "\" & TOPhoto)
            ImaTO32.BackgroundImage = Bitmap.FromFile(Cheminorg & "\" & TOPhoto)
            ImaTO33.BackgroundImage = Bitmap.FromFile(Cheminorg & "\" & TOPhoto)
            ImaTO34.BackgroundImage = Bitmap.FromFile(Cheminorg & "\" & TOPhoto)
            ImaTO35.BackgroundImage = Bitmap.FromFile(Cheminorg & "\" & TOPhoto)
            ImaTO41.BackgroundImage = Bitmap.FromFile(Cheminorg & "\" & TOPhoto)
            ImaTO42.BackgroundImage = Bitmap.FromFile(Cheminorg & "\" & TOPhoto)
            ImaTO43.BackgroundImage = Bitmap.FromFile(Cheminorg & "\" & TOPhoto)
            ImaTO44.BackgroundImage = Bitmap.FromFile(Cheminorg & "\" & TOPhoto)
            ImaTO45.BackgroundImage = Bitmap.FromFile(Cheminorg & "\" & TOPhoto)
        End If
    End Sub
    ''' <summary>
    ''' Shows the first NbTO images of each player; an NbTO above 5 shows all five.
    ''' </summary>
    Public Sub TOVisi()
        If NbTO > 0 Then
            ImaTO11.Visible = True
            ImaTO21.Visible = True
            ImaTO31.Visible = True
            ImaTO41.Visible = True
        End If
        If NbTO > 1 Then
            ImaTO12.Visible = True
            ImaTO22.Visible = True
            ImaTO32.Visible = True
            ImaTO42.Visible = True
        End If
        If NbTO > 2 Then
            ImaTO13.Visible = True
            ImaTO23.Visible = True
            ImaTO33.Visible = True
            ImaTO43.Visible = True
        End If
        If NbTO > 3 Then
            ImaTO14.Visible = True
            ImaTO24.Visible = True
            ImaTO34.Visible = True
            ImaTO44.Visible = True
        End If
        If NbTO > 4 Then
            ImaTO15.Visible = True
            ImaTO25.Visible = True
            ImaTO35.Visible = True
            ImaTO45.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' The bar width becomes an exact multiple of the step so the mask ends flush on the last tick.
    ''' Width 452 and DureeTimeOut 30 give 300 ticks, a step of CInt(1.507) = 2 and a bar width of
    ''' 600. With DureeTimeOut 0 nothing is resized and PaChrono keeps its previous value.
    ''' </summary>
    Public Sub PositChrono()
        'gestion dimension automatique de la TimeOuteasy durée
        If DureeTimeOut <> 0 Then
            'automatisation du chrono quelqle soit longueur de l image du chrono
            PaChrono = CInt(ImgChrono.Width / (DureeTimeOut * 10))
            ImgChrono.Width = CInt(PaChrono) * (DureeTimeOut * 10)
            'apres raz du pas on resize le masque opacite à 50 du chrono
            With PictMasque
                ' The mask sits one pixel inside the bar's border on each side.
                .Height = ImgChrono.Height - 2
                .Width = 1
                .Left = ImgChrono.Left + 1
                .Top = ImgChrono.Top + 1
                .ForeColor = Color.FromArgb(255, 255, 255)
            End With
        End If
    End Sub
    Private Sub ImgStSpChrono_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImgStSpChrono.Click
        StSpChrono()
    End Sub
    ''' <summary>
    ''' Toggles the countdown. Starting again resumes from TimeOutCpt without clearing it, so a
    ''' paused timeout continues where it stopped.
    ''' </summary>
    Private Sub StSpChrono()
        If FlagChronoTO = True Then
            Timer2.Stop()
            FlagChronoTO = False
        Else
            FlagChronoTO = True
            PictMasque.Width = CInt(PaChrono) * TimeOutCpt
            Timer2.Start()
        End If
    End Sub
    Private Sub ImgRazChrono_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImgRazChrono.Click
        RazChrono()
    End Sub
    ''' <summary>
    ''' Because StSpChrono toggles, a running countdown is left stopped at zero and a stopped one is
    ''' started from zero.
    ''' </summary>
    Private Sub RazChrono()
        TimeOutCpt = 0 ' raz du cpt de tmp to chrono
        PictMasque.Width = CInt(PaChrono) * TimeOutCpt
        LblTimTO.Text = "0"
        StSpChrono()
    End Sub
#End Region

#Region "controle de la config des items"
    ''' <summary>
    ''' Applies the PNLOBJETS values. Locations and sizes need two comma fields, colours three
    ''' within 0..255, and fonts three (name, size, GRAS or NORMAL). Name, flag, photo and score
    ''' controls are children of their panel, so one position serves all four players.
    ''' </summary>
    Private Sub ConfigJoueur()
        'Config des objets
        Dim tmpcol(2) As Integer
        For i = 1 To 4 'joueurs
            With Me.Controls("Panel" & i)
                Explode(ColPNL(i), ",")
                .BackColor = Color.FromArgb(TabData(0), TabData(1), TabData(2))
                Explode(LocPNL(i), ",")
                .Location = New Point(TabData(0), TabData(1))
                Explode(SizPNL(i), ",")
                .Size = New Size(TabData(0), TabData(1))
                .Visible = True
            End With
        Next
        'on met dimension taille etc.. des infos des joueurs
        'nom
        Explode(LocNom, ",")
        tmpcol(0) = TabData(0)
        tmpcol(1) = TabData(1)
        LblNomJou1.Location = New Point(tmpcol(0), tmpcol(1))
        LblNomJou2.Location = New Point(tmpcol(0), tmpcol(1))
        LblNomJou3.Location = New Point(tmpcol(0), tmpcol(1))
        LblNomJou4.Location = New Point(tmpcol(0), tmpcol(1))
        Explode(SizNom, ",")
        tmpcol(0) = TabData(0)
        tmpcol(1) = TabData(1)
        LblNomJou1.Size = New Size(tmpcol(0), tmpcol(1))
        LblNomJou2.Size = New Size(tmpcol(0), tmpcol(1))
        LblNomJou3.Size = New Size(tmpcol(0), tmpcol(1))
        LblNomJou4.Size = New Size(tmpcol(0), tmpcol(1))
        Explode(ForColNom, ",")
        tmpcol(0) = TabData(0)
        tmpcol(1) = TabData(1)
        tmpcol(2) = TabData(2)
        LblNomJou1.ForeColor = Color.FromArgb(tmpcol(0), tmpcol(1), tmpcol(2))
        LblNomJou2.ForeColor = Color.FromArgb(tmpcol(0), tmpcol(1), tmpcol(2))
        LblNomJou3.ForeColor = Color.FromArgb(tmpcol(0), tmpcol(1), tmpcol(2))
        LblNomJou4.ForeColor = Color.FromArgb(tmpcol(0), tmpcol(1), tmpcol(2))
        Explode(BakColNom, ",")
        tmpcol(0) = TabData(0)
        tmpcol(1) = TabData(1)
        tmpcol(2) = TabData(2)
        LblNomJou1.BackColor = Color.FromArgb(tmpcol(0), tmpcol(1), tmpcol(2))
        LblNomJou2.BackColor = Color.FromArgb(tmpcol(0), tmpcol(1), tmpcol(2))
        LblNomJou3.BackColor = Color.FromArgb(tmpcol(0), tmpcol(1), tmpcol(2))
        LblNomJou4.BackColor = Color.FromArgb(tmpcol(0), tmpcol(1), tmpcol(2))
        Dim myStyle As FontStyle
        Explode(FontNom, ",")
        If UCase(TabData(2).Trim) = "GRAS" Then
            myStyle = FontStyle.Bold
        ElseIf UCase(TabData(2).Trim) = "NORMAL" Then
            myStyle = FontStyle.Regular
        End If
        LblNomJou1.Font = New Font(TabData(0).Trim, CInt(TabData(1)), myStyle)
        LblNomJou2.Font = New Font(TabData(0).Trim, CInt(TabData(1)), myStyle)
        LblNomJou3.Font = New Font(TabData(0).Trim, CInt(TabData(1)), myStyle)
        LblNomJou4.Font = New Font(TabData(0).Trim, CInt(TabData(1)), myStyle)
        'flag
        Explode(LocFlag, ",")
        tmpcol(0) = TabData(0)
        tmpcol(1) = TabData(1)
        ImaFlag1.Location = New Point(tmpcol(0), tmpcol(1))
        ImaFlag2.Location = New Point(tmpcol(0), tmpcol(1))
        ImaFlag3.Location = New Point(tmpcol(0), tmpcol(1))
        ImaFlag4.Location = New Point(tmpcol(0), tmpcol(1))
        Explode(SizFlag, ",")
        tmpcol(0) = TabData(0)
        tmpcol(1) = TabData(1)
        ImaFlag1.Size = New Size(tmpcol(0), tmpcol(1))
        ImaFlag2.Size = New Size(tmpcol(0), tmpcol(1))
        ImaFlag3.Size = New Size(tmpcol(0), tmpcol(1))
        ImaFlag4.Size = New Size(tmpcol(0), tmpcol(1))
        '--
        'photo manager
        Explode(LocPhoto, ",")
        tmpcol(0) = TabData(0)
        tmpcol(1) = TabData(1)
        ImaJou1.Location = New Point(tmpcol(0), tmpcol(1))
        ImaJou2.Location = New Point(tmpcol(0), tmpcol(1))
        ImaJou3.Location = New Point(tmpcol(0), tmpcol(1))
        ImaJou4.Location = New Point(tmpcol(0), tmpcol(1))
        'dim photo
        Explode(SizPhoto, ",")
        tmpcol(0) = TabData(0)
        tmpcol(1) = TabData(1)
        ImaJou1.Size = New Size(tmpcol(0), tmpcol(1))
        ImaJou2.Size = New Size(tmpcol(0), tmpcol(1))
        ImaJou3.Size = New Size(tmpcol(0), tmpcol(1))
        ImaJou4.Size = New Size(tmpcol(0), tmpcol(1))
        'call the ScoreLabels 
        Explode(LocScore, ",")
        tmpcol(0) = TabData(0)
        tmpcol(1) = TabData(1)
        LblScore1.Location = New Point(tmpcol(0), tmpcol(1))
        LblScore2.Location = New Point(tmpcol(0), tmpcol(1))
        LblScore3.Location = New Point(tmpcol(0), tmpcol(1))
        LblScore4.Location = New Point(tmpcol(0), tmpcol(1))
        'call the size the Scores as well!
        Explode(SizScore, ",")
        tmpcol(0) = TabData(0)
        tmpcol(1) = TabData(1)
        LblScore1.Size = New Size(tmpcol(0), tmpcol(1))
        LblScore2.Size = New Size(tmpcol(0), tmpcol(1))
        LblScore3.Size = New Size(tmpcol(0), tmpcol(1))
        LblScore4.Size = New Size(tmpcol(0), tmpcol(1))
        'couleurs ForeColor des labels quoiqueu'il arrive,
        Explode(ForColScoreB, ",")
        tmpcol(0) = TabData(0)
        tmpcol(1) = TabData(1)
        tmpcol(2) = TabData(2)
        LblScore1.ForeColor = Color.FromArgb(tmpcol(0), tmpcol(1), tmpcol(2))
        LblScore3.ForeColor = Color.FromArgb(tmpcol(0), tmpcol(1), tmpcol(2))
        Explode(ForColScoreJ, ",")
        tmpcol(0) = TabData(0)
        tmpcol(1) = TabData(1)
        tmpcol(2) = TabData(2)
        LblScore2.ForeColor = Color.FromArgb(tmpcol(0), tmpcol(1), tmpcol(2))
        LblScore4.ForeColor = Color.FromArgb(tmpcol(0), tmpcol(1), tmpcol(2))
        '-----------------------------
        'couleurs backcolor des labels
        Explode(BakColScoreB, ",")
        tmpcol(0) = TabData(0)
        tmpcol(1) = TabData(1)
        tmpcol(2) = TabData(2)
        LblScore1.BackColor = Color.FromArgb(tmpcol(0), tmpcol(1), tmpcol(2))
        LblScore3.BackColor = Color.FromArgb(tmpcol(0), tmpcol(1), tmpcol(2))
        Explode(BakColScoreJ, ",")
        tmpcol(0) = TabData(0)
        tmpcol(1) = TabData(1)
        tmpcol(2) = TabData(2)
        LblScore2.BackColor = Color.FromArgb(tmpcol(0), tmpcol(1), tmpcol(2))
        LblScore4.BackColor = Color.FromArgb(tmpcol(0), tmpcol(1), tmpcol(2))
        'font des scores
        Explode(FontScore, ",")
        If UCase(TabData(2).Trim) = "GRAS" Then
            myStyle = FontStyle.Bold
        ElseIf UCase(TabData(2).Trim) = "NORMAL" Then
            myStyle = FontStyle.Regular
        End If
        LblScore1.Font = New Font(TabData(0).Trim, CInt(TabData(1)), myStyle)
        LblScore2.Font = New Font(TabData(0).Trim, CInt(TabData(1)), myStyle)
        LblScore3.Font = New Font(TabData(0).Trim, CInt(TabData(1)), myStyle)
        LblScore4.Font = New Font(TabData(0).Trim, CInt(TabData(1)), myStyle)
    End Sub
#End Region

#Region "quit et init par clic picture"
    ''' <summary>
    ''' Init does not touch the score labels, so they are set back to LblNbPoi here; the next
    ''' EvoScore reads its totals from these labels.
    ''' </summary>
    Private Sub ImgInit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImgInit.Click
        Init()
        'pour debuger on remet le score a 0
        LblScore1.Text = LblNbPoi
        LblScore2.Text = LblNbPoi
        LblScore3.Text = LblNbPoi
        LblScore4.Text = LblNbPoi
    End Sub
    Private Sub BtnDebut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDebut.Click
        ' Toggling FlagJeu pauses or resumes both the match clock and the delay that restores the
        ' scores.
        If Not FlagJeu Then FlagJeu = True Else FlagJeu = False
        ActiveControl = Label1
        Me.Focus()
    End Sub
    Private Sub Form2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        ActiveControl = Label1
        Me.Focus()
    End Sub
    Private Sub ImgQuit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImgQuit.Click
        'plutot boulot un messagebox eventuellement pour demander validation .......
        If Not StatutdePartie = 1 And Not JoueurEnCours = 4 Then
            Dim res As DialogResult
            res = MessageBox.Show("La mi-Temps n'est pas terminée! Voulez-vous continuer ?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
            If res = Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If
        End If
        'on revient sur le form principal
        Me.Hide()
        Form1.Visible = True
    End Sub
#End Region

End Class 'fin class
