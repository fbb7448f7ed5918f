' Runs a two-player scoreboard window. Settings are read from an ini file into form properties and
' fields, a score grid is drawn for the chosen number of sets, and entries typed on the keyboard
' or on one of two on-screen keypads are credited to the player whose marker is shown. Digits
' build up in SerieComposee and are applied by EvolScore, either on Enter or through Timer1 a set
' number of seconds after the last digit. EvolScore keeps each score between 0 and the set target,
' offers to validate a set when the target is reached, counts sets won and shows the end-of-match
' label, which then blocks further input. Explode writes every split into the shared TabData
' array, so each caller reads it at once, and Load must run Read_pool before the keypads are built
' and before Init, since both depend on values it stores.
Partial Public Class Form1

    ''' <summary>
    ''' Folder of keypad and form images, with a trailing backslash, so file names from the ini are
    ''' appended directly.
    ''' </summary>
    Private PathImage As String
    Private PathIni As String
    ''' <summary>
    ''' Player list, one "name*photo*flag" record per line, read by ChargeCboJoueurs.
    ''' </summary>
    Private PathLst As String

    'In School Version we must change runtime path....
    Public Shared Property Cheminorg As String
    ''' <summary>
    ''' Format of the score ratios in LblMoy1 and LblMoy2: three decimals, using the decimal
    ''' separator of the current culture.
    ''' </summary>
    Protected Friend Const Formatmoy3 As String = "{0:0.000}"
    ' Couleurs
    Protected Friend Const ColRoug As String = "255,0,0"
    Protected Friend Const ColVert As String = "0,255,0"


    ''' <summary>
    ''' TabloPhoto, TabloFlag and TabloNom are filled in the sorted order of LstNomTri, so index k
    ''' in each matches item k in both player combos.
    ''' </summary>
    Private TabloPhoto() As String
    Private TabloFlag() As String
    Private TabloNom() As String
    Private PathClub As String
    Private PathJoueur As String
    Private PathPays As String
    ''' <summary>
    ''' Scratch array overwritten by every Explode call; callers read it straight after splitting,
    ''' before any other Explode runs.
    ''' </summary>
    Private TabData() As String
    ''' <summary>
    ''' Digits typed since the last validation, joined as text; pressing 1 then 2 gives "12", which
    ''' EvolScore reads back through LblEncours.
    ''' </summary>
    Private SerieComposee As String
    ''' <summary>
    ''' Seconds since the last digit, counted by Timer1 and compared with TempsLatence.
    ''' </summary>
    Private CompteurLatence As Integer
    Private CheminImage As String
    Private i As Integer
    ''' <summary>
    ''' BckColPnls and FonColPnls hold raw ini strings: an "R,G,B" background and a
    ''' "font,size,GRAS|NORMAL" description for the score cells.
    ''' </summary>
    Private BckColPnls As String
    Private FonColPnls As String
    ''' <summary>
    ''' Foreground "R,G,B" of LblScore1 and LblScore2 as read from the ini, reused for each player's
    ''' row in the score grid.
    ''' </summary>
    Private ForcolNom1 As String
    Private ForcolNom2 As String
    ''' <summary>
    ''' Special keypad, built in code by ConstruitClavier and shown when Clavieractif is 2.
    ''' </summary>
    Private PnlClavier As New TableLayoutPanel
    ' Variables pour positionnement Pnls Score
    Private PosScor1 As String
    ''' <summary>
    ''' Like PosScor1, an "x,y" position of PnlScores; this one is used for a three-set match and
    ''' PosScor5 for five sets.
    ''' </summary>
    Private PosScor3 As String
    Private PosScor5 As String
    ''' <summary>
    ''' Press counter shared by Touche0 and ToucheSlash; Timer5 puts it back to 0.
    ''' </summary>
    Private Trigger5 As Integer
    ' Variables pour le remplissage de la feuille

    Private Clavieractif As Integer
    ''' <summary>
    ''' Number of one-second Timer1 ticks after a digit before EvolScore applies the entry by
    ''' itself. Timer1_Tick tests for equality after incrementing, so a value of 0 or less never
    ''' triggers it.
    ''' </summary>
    Private TempsLatence As Integer
    ''' <summary>
    ''' Keypad image names indexed by button code: 0-16 values, 17 minus, 18 clear, 19 star, 20
    ''' enter, and higher slots for extra keys of the standard keypad.
    ''' </summary>
    Private ListeImages() As String
    Private LocPnlClavier As String ' Coordonnées Top, Left du Pnl Clavier
    Private SizPnlClavier As String ' Coordonnes Width, Height du Pnl Clavier
    Private LocPnlClavierSTD As String ' Coordonnées Top, Left du Pnl ClavierSTD
    Private Separat As String ' Séparateur entre les deux zones de scores par reprise
    ''' <summary>
    ''' One label per set in each list; the item at index SetEncours is written when a set is
    ''' validated.
    ''' </summary>
    Private LblResult1 As New List(Of Label) ' label resultats joueurs
    Private LblResult2 As New List(Of Label) ' label resultats joueurs

    Private NbTempsEchau As String ' Nombre mn Echauffement
    ''' <summary>
    ''' Set from CboTemps; Timer1 removes one from DecomptEchauff per one-second tick, so this value
    ''' is counted in seconds.
    ''' </summary>
    Private TanEchauff As Integer  ' Echauffement en secondes
    Private DecomptEchauff As Integer  ' Echauffement en secondes
    ' Variables Prametres Generaux
    Private NbSet As String ' Nombre de sets dispo pour cbo
    Private NbPoin As String ' nombre de points pour cbo
    ''' <summary>
    ''' Count of set cells drawn, and the value SetEncours must reach for the match to end.
    ''' </summary>
    Private NombreSet As Integer ' Nb de sets a dessiner
    ''' <summary>
    ''' Target score of a set: EvolScore never lets a player's score pass it, and landing on it
    ''' exactly offers validation.
    ''' </summary>
    Private NombrePoin As Integer ' qui gagne le set
    ''' <summary>
    ''' Player the next entry is credited to, 1 or 2; PositBille shows the matching marker.
    ''' </summary>
    Private jouEncour As Integer
    ''' <summary>
    ''' Zero-based index of the set being played; it indexes LblResult1 and LblResult2 and ends the
    ''' match when it equals NombreSet.
    ''' </summary>
    Private SetEncours As Integer
    ''' <summary>
    ''' When True the next validated entry is subtracted; EvolScore clears it after use.
    ''' </summary>
    Private FlagMoins As Boolean
    ''' <summary>
    ''' While False, EvolScore keeps the demonstration limit: a score above 16 resets the board.
    ''' </summary>
    Private AppliEnr1 As Boolean

    ''' <summary>
    ''' Paths are built from the executable folder first because Read_pool and both keypad builders
    ''' resolve every file name against them.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Cheminorg = Application.StartupPath
        PathImage = Cheminorg + "\Images\"
        PathIni = Cheminorg + "\ini\Cinqquilles.ini"
        PathClub = Cheminorg + "\Clubs\"
        PathJoueur = Cheminorg + "\Joueurs\"
        PathPays = Cheminorg + "\Pays\"
        PathLst = Cheminorg + "\LstJoueurs.csv"
        ' Upper bound 35 gives 36 slots, more than the slots Read_pool fills.
        ListeImages = New String(35) {}

        ' Must come before ConstruitClavier and ClavierSTD, which read SizPnlClavier,
        ' LocPnlClavier, LocPnlClavierSTD and ListeImages set here.
        Read_pool()
        ' This overrides any TYPECLAVIER value just read; the second Read_pool inside Init sets it
        ' back from the ini.
        Clavieractif = 1
        ConstruitClavier()
        ClavierSTD()
        ' ***************************************************************
        Secur.RecupRepParent()
        ' Determine si il y a une clé USB branchee et lecture des fonctions
        If Secur.LectureFichier() Then
            ' Equal values keep the demonstration limit; a value one higher turns on full mode and
            ' the code check below; any other value leaves AppliEnr1 at False.
            If Secur.Stringcle(Secur.Stringcle(517)) = Secur.Stringcle(517) Then
                AppliEnr1 = False
            ElseIf Secur.Stringcle(Secur.Stringcle(517)) = (Secur.Stringcle(517) + 1) Then
                AppliEnr1 = True
                ' verification si le cade de securité n'est pas AAAAAAAA
                Secur.RecupCodes()
                Dim Chk2 As String = Secur.FnRead("MonCode")
                ' A missing code ends the process; an empty code or the placeholder passes; any
                ' other code must equal Secur.CodeBase or the process ends.
                If Chk2 Is Nothing Then
                    End
                Else
                    If Chk2.Length > 0 And Chk2 <> "AAAAAAAA" Then
                        If Chk2 <> Secur.CodeBase Then
                            End
                        End If
                    End If
                End If

            End If
        Else
            ' aucune cle USB presente.....
            End
        End If
        ' ***************************************************************
        Init()
        ' Maximizing after Init means the CenterToScreen call inside Init only places the window's
        ' restored size.
        WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' Reads the ini line by line: "[Name]" lines set the current section, "#" lines and lines of
    ''' two characters or fewer are skipped, other lines are key and value pairs. Section ME sets
    ''' form properties; any other section names a direct child control whose properties are set,
    ''' and the layout and image keys are stored from any section but ME.
    ''' </summary>
    Private Sub Read_pool()
        ' Without the file the method returns and no field or property is changed.
        If Not System.IO.File.Exists(PathIni) Then
            MessageBox.Show(PathIni + " Introuvable !")
            Exit Sub
        End If
        Try
            Using sr As IO.StreamReader = IO.File.OpenText(PathIni)
                Dim ligne As String
                Dim Cle As String = ""
                Dim Proprio As String = ""
                Dim valeur As String = ""
                Do
                    Cle = ""
                    valeur = ""

                    ' ReadLine gives Nothing at end of file; Len of Nothing is 0, so that last
                    ' pass does nothing and the loop test ends it.
                    ligne = sr.ReadLine()
                    If Len(ligne) > 2 Then
                        ' Si Ligne avec "#" en premier lettre  ..... c'est une ligne de commentaire
                        If Not Mid(ligne, 1, 1) = "#" Then
                            If Mid(ligne, 1, 1) = "[" Then
                                ' Mid is 1-based and IndexOf 0-based: for "[Me]" IndexOf gives 3,
                                ' so Mid(ligne, 2, 2) gives "Me".
                                Proprio = Mid(ligne, 2, ligne.IndexOf("]") - 1)
                            Else
                                ' The key stops one character before "=", so lines are written
                                ' with one space before it: "Size = 800,600" has "=" at index 5
                                ' and gives "Size", and the value from 1-based position 7 trims to
                                ' "800,600". A line with no "=" makes Mid raise, which ends the
                                ' read in the Catch.
                                Cle = Mid(ligne, 1, ligne.IndexOf("=") - 1)
                                valeur = Mid(ligne, ligne.IndexOf("=") + 2, Len(ligne))
                            End If
                            valeur = valeur.Trim
                            ' Section lines leave Cle empty, so they only change the current
                            ' section.
                            If Cle <> "" Then
                                If UCase(Proprio) = "ME" Then
                                    Select Case UCase(Cle)
                                        Case "LOCATION"
                                            Explode(valeur, ",")
                                            ' A value with fewer than two comma parts raises here
                                            ' and stops the read.
                                            Me.Location = New System.Drawing.Point(CInt(TabData(0)), CInt(TabData(1)))
                                        Case "SIZE"
                                            Explode(valeur, ",")
                                            Me.Size = New System.Drawing.Size(CInt(TabData(0)), CInt(TabData(1)))
                                        Case "BACKCOLOR"
                                            Explode(valeur, ",")
                                            Me.BackColor = Color.FromArgb(CInt(TabData(0)), CInt(TabData(1)), CInt(TabData(2)))
                                        Case "PICTURE"
                                            CheminImage = PathImage + valeur
                                            If System.IO.File.Exists(CheminImage) Then
                                                Me.BackgroundImage = System.Drawing.Image.FromFile(CheminImage)
                                                Me.BackgroundImageLayout = ImageLayout.Stretch
                                            End If
                                        Case "TMPOHOT"
                                            NbTempsEchau = valeur
                                        Case "DELAI"
                                            ' Text converted to Integer implicitly; a non-numeric
                                            ' value raises and ends the read.
                                            TempsLatence = valeur
                                        Case "TYPECLAVIER"
                                            ' Only the exact text "Spec" selects the special
                                            ' keypad (2); anything else gives the standard one
                                            ' (1).
                                            Clavieractif = IIf(valeur = "Spec", 2, 1)
                                        Case Else
                                    End Select
                                Else
                                    Select Case UCase(Cle)
                                        Case "LOCATION"
                                            Explode(valeur, ",")
                                            ' Controls(Proprio) searches only the form's direct
                                            ' children by name; an unknown name gives Nothing, the
                                            ' assignment raises and the read ends.
                                            Me.Controls(Proprio).Location = New System.Drawing.Point(CInt(TabData(0)), CInt(TabData(1)))
                                        Case "SIZE"
                                            Explode(valeur, ",")
                                            Me.Controls(Proprio).Size = New System.Drawing.Size(CInt(TabData(0)), CInt(TabData(1)))
                                        Case "BACKCOLOR"
                                            ' Black stands for a transparent background, so pure
                                            ' black cannot be set as a control's back colour.
                                            If valeur = "0,0,0" Then
                                                Me.Controls(Proprio).BackColor = Color.Transparent
                                            Else
                                                Explode(valeur, ",")
                                                Me.Controls(Proprio).BackColor = Color.FromArgb(CInt(TabData(0)), CInt(TabData(1)), CInt(TabData(2)))
                                            End If
                                        Case "FORECOLOR"
                                            Explode(valeur, ",")
                                            Me.Controls(Proprio).ForeColor = Color.FromArgb(CInt(TabData(0)), CInt(TabData(1)), CInt(TabData(2)))
                                            ' The score label colours are kept as text because
                                            ' DessinPoinSet parses them again for each player's
                                            ' row.
                                            If UCase(Proprio) = "LBLSCORE1" Then
                                                ForcolNom1 = valeur
                                            ElseIf UCase(Proprio) = "LBLSCORE2" Then
                                                ForcolNom2 = valeur
                                            End If
                                        Case "TEXT"
                                            Me.Controls(Proprio).Text = valeur
                                        Case "FONT"
                                            Dim style As System.Drawing.FontStyle
                                            Dim police As System.Drawing.Font
                                            ' Expected form is "FontName,Size,GRAS|NORMAL"; the
                                            ' style word is trimmed and case-insensitive, and any
                                            ' other word leaves the default Regular style.
                                            Explode(valeur, ",")
                                            'on determine si le troisieme parametre et un style et sa valeur
                                            If UCase(TabData(2).Trim) = "GRAS" Then
                                                style = FontStyle.Bold
                                            ElseIf UCase(TabData(2).Trim) = "NORMAL" Then
                                                style = FontStyle.Regular
                                            End If
                                            police = New System.Drawing.Font(TabData(0).Trim, CInt(TabData(1)), style)
                                            Me.Controls(Proprio).Font = police
                                        Case "VISIBLE"
                                            ' The text is converted to Boolean, so "True" or
                                            ' "False" is expected.
                                            Me.Controls(Proprio).Visible = valeur
                                        Case "PICTURE"
                                            ' Control pictures are relative to the application
                                            ' folder, unlike form and keypad images, which sit
                                            ' under Images.
                                            If System.IO.File.Exists(Cheminorg + "\" + valeur) Then
                                                Me.Controls(Proprio).BackgroundImage = System.Drawing.Image.FromFile(Cheminorg + "\" + valeur)
                                                Me.Controls(Proprio).BackgroundImageLayout = ImageLayout.Stretch
                                            End If
                                        ' From here on the keys only fill fields; the section name
                                        ' does not matter as long as it is not ME.
                                        Case "NBVALSET"
                                            NbSet = valeur
                                        Case "NBVALPOIN"
                                            NbPoin = valeur
                                        Case "FONTSCOREPNLS"
                                            FonColPnls = valeur
                                        Case "BACKCOLORPNLS"
                                            BckColPnls = valeur
                                        Case "LOCATIONCLAVIER"
                                            LocPnlClavier = valeur
                                        Case "SIZECLAVIER"
                                            SizPnlClavier = valeur
                                            ' Les images du clavier ....
                                        Case "IMAGE0"
                                            ' Each IMAGE key stores a file name in a fixed slot of
                                            ' ListeImages; these slot numbers are the codes both
                                            ' keypad builders look up.
                                            ListeImages(0) = valeur
                                        Case "IMAGE1"
                                            ListeImages(1) = valeur
                                        Case "IMAGE2"
                                            ListeImages(2) = valeur
                                        Case "IMAGE3"
                                            ListeImages(3) = valeur
                                        Case "IMAGE4"
                                            ListeImages(4) = valeur
                                        Case "IMAGE5"
                                            ListeImages(5) = valeur
                                        Case "IMAGE6"
                                            ListeImages(6) = valeur
                                        Case "IMAGE7"
                                            ListeImages(7) = valeur
                                        Case "IMAGE8"
                                            ListeImages(8) = valeur
                                        Case "IMAGE9"
                                            ListeImages(9) = valeur
                                        Case "IMAGE10"
                                            ListeImages(10) = valeur
                                        Case "IMAGE11"
                                            ListeImages(11) = valeur
                                        Case "IMAGE12"
                                            ListeImages(12) = valeur
                                        Case "IMAGE13"
                                            ListeImages(13) = valeur
                                        Case "IMAGE14"
                                            ListeImages(14) = valeur
                                        Case "IMAGE15"
                                            ListeImages(15) = valeur
                                        Case "IMAGE16"
                                            ListeImages(16) = valeur
                                        Case "IMAGEMOIN"
                                            ListeImages(17) = valeur
                                        Case "IMAGECLEAR"
                                            ListeImages(18) = valeur
                                        Case "IMAGEETOI"
                                            ListeImages(19) = valeur
                                        Case "IMAGEVALI"
                                            ListeImages(20) = valeur
                                        Case "IMAGEVALIDEUX"
                                            ListeImages(21) = valeur
                                        Case "IMAGEPLUSDEUX"
                                            ListeImages(22) = valeur
                                        Case "IMAGE0DEUX"
                                            ListeImages(23) = valeur
                                        Case "IMAGEPLUS"
                                            ListeImages(24) = valeur
                                        Case "IMAGEESCAP" ' autre Image Moins
                                            ListeImages(26) = valeur
                                        Case "IMAGETAB"
                                            ListeImages(27) = valeur
                                        Case "IMAGEEGAL"
                                            ListeImages(28) = valeur
                                        Case "IMAGEDELET"
                                            ListeImages(29) = valeur
                                        Case "IMAGESLACH"
                                            ListeImages(30) = valeur
                                        Case "IMAGEPOIN"
                                            ListeImages(31) = valeur
                                        Case "PICTURESEP"
                                            ' Separator picture path, relative to the application
                                            ' folder, drawn between the two score rows.
                                            Separat = valeur
                                        Case "LOCATIONPNL1"
                                            PosScor1 = valeur
                                        Case "LOCATIONPNL3"
                                            PosScor3 = valeur
                                        Case "LOCATIONPNL5"
                                            PosScor5 = valeur

                                        Case "LOCATIONCLAVIERSTD"
                                            LocPnlClavierSTD = valeur

                                        Case Else
                                    End Select
                                End If
                            End If
                        End If
                    End If
                Loop While ligne IsNot Nothing
            End Using
        Catch ex As Exception
            ' Any exception, such as a bad number or an unknown control name, stops the read at
            ' that line; keys already handled stay applied.
            MessageBox.Show("Erreur Dans le fichier 'Param.Ini' !", "Configuration", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the board for a new match; called at load, from ImgInit and by the demonstration
    ''' limit in EvolScore.
    ''' </summary>
    Private Sub Init()
        ' Positionner la page au centre
        Me.CenterToScreen()
        ' Timer
        Timer1.Interval = 1000
        ' Timer1 ticks once per second and is only started by a digit entry or by the chrono.
        Timer1.Stop()
        ' ini Bouton 5
        Trigger5 = 0
        ' Timer5 gives the one-second window for the triple-press actions of Touche0 and
        ' ToucheSlash.
        Timer5.Interval = 1000
        Timer5.Stop()
        ' Lecture du fichier de param
        Read_pool()
        ' Alimentation des combos
        InitCbo()
        ' Affichage des Pnls Scores
        DessinPoinSet(NombreSet)
        ' Hiding the end label opens input again, since every input handler tests it.
        LblFinPartie.Visible = False
        ' le numero du joEUR A SERVIR
        jouEncour = 1
        ' Both keypads start hidden; Voirclavier shows the one chosen by Clavieractif.
        PnlClavier.Visible = False
        PnlClavierSTD.Visible = False
        ' Effacer la bille
        PositBille()
        ' Set en cours
        SetEncours = 0
        ' Mise en place du libelle distance
        LblDistance.Text = NombrePoin.ToString
    End Sub

    ''' <summary>
    ''' Maps typed characters by code: Enter validates, * switches player, - toggles subtraction, /
    ''' and 0 feed the triple-press actions, 1-9 add digits. Codes listed with no body, such as
    ''' backspace or space, are accepted and ignored, and once LblFinPartie shows every key is
    ''' ignored.
    ''' </summary>
    Private Sub Board_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        ' Nb de SETS, Nb de PT POUR GAGNER LE SET, 
        If LblFinPartie.Visible Then Exit Sub
        Select Case Asc(e.KeyChar)
            Case 8   ' Retour arrière
            Case 13   'Entree
                ' on met le score du set en cours
                EvolScore()
            Case 27 ' escape
                Keyb()
            Case 32   ' Espace
            Case 42   ' *
                ' cle USB passer le joueur
                InverseJoueur()
            Case 43   ' plus
                Plusunencours()
            Case 45   ' moins
                Moinsunencours()

            Case 46   ' Point
            Case 47   ' Slash
                ToucheSlash()
            Case 48   ' 0
                ' 0 does not simply add a digit: on an empty entry it counts toward clearing the
                ' score (see Touche0).
                Touche0()
            Case 49   '1
                ' On enregistre la serie composee
                ComposeSerie("1")
            Case 50   ' 2
                ComposeSerie("2")
            Case 51   '3
                ComposeSerie("3")
            Case 52   '4
                ComposeSerie("4")
            Case 53   '5
                ComposeSerie("5")
            Case 54   '6
                ComposeSerie("6")
            Case 55   '7
                ComposeSerie("7")
            Case 56   '8
                ComposeSerie("8")
            Case 57   '9
                ComposeSerie("9")

            Case 28 'Fleche Droite
            Case 29 ' Fleche Gauche
            Case 30   ' Fleche Haut
            Case 31   ' Fleche Bas
            Case 33   ' PgUp
            Case 34   ' PgDown
            Case 35   ' Home
            Case 36   ' End
            Case 37   ' Left arrow
            Case 38   ' Flèche Haut
            Case 39   ' flèche droite
            Case 40   ' flèche Bas
            Case 41   ' close parenthesis
            Case 44   ' ,
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Escape in Board_KeyPress is sent here, and this body is empty, so Escape changes nothing.
    ''' </summary>
    Private Sub Keyb()

    End Sub
    ''' <summary>
    ''' Target of the plus key; its body is empty, so plus changes nothing.
    ''' </summary>
    Private Sub Plusunencours()
    End Sub
    ''' <summary>
    ''' Toggles rather than sets, so two presses of minus cancel out; ColorEncours turns LblEncours
    ''' red while it is on.
    ''' </summary>
    Private Sub Moinsunencours()
        ' pour signifier que le score sera negatif 
        FlagMoins = Not FlagMoins
        ColorEncours()
    End Sub
    ''' <summary>
    ''' Each digit resets CompteurLatence and starts Timer1 again, so automatic validation comes
    ''' TempsLatence seconds after the last digit, not the first. With TempsLatence 3, typing 1 then
    ''' 2 shows "12" and EvolScore adds 12 three ticks after the 2.
    ''' </summary>
    Private Sub ComposeSerie(ByVal Chiffre As String)
        CompteurLatence = 0
        Timer1.Enabled = True
        Timer1.Start()
        SerieComposee = SerieComposee + Chiffre
        LblEncours.Text = SerieComposee
    End Sub
    ''' <summary>
    ''' Puts the combos back into PnlParam, fills them from the comma lists read by Read_pool, picks
    ''' the first item of each and draws the grid for that set count before loading the players.
    ''' </summary>
    Private Sub InitCbo()
        ' on (re)met les combo dans le pnlparam
        PnlParam.Controls.Add(CboNbSet)
        PnlParam.Controls.Add(CboNbPoin)
        PnlParam.Controls.Add(CboNomJ1)
        PnlParam.Controls.Add(CboNomJ2)
        PnlParam.Controls.Add(CboTemps)
        ' on renseigne le Nombre de sets
        CboNbSet.Items.Clear()
        Explode(NbSet, ",")
        For i = 0 To TabData.Count - 1
            CboNbSet.Items.Add(TabData(i))
        Next
        ' on renseigne le nombre de points
        CboNbPoin.Items.Clear()
        Explode(NbPoin, ",")
        For i = 0 To TabData.Count - 1
            CboNbPoin.Items.Add(TabData(i))
        Next
        ' Cbo des temps Echauffement
        CboTemps.Items.Clear()
        Explode(NbTempsEchau, ",")
        For i = 0 To TabData.Count - 1
            CboTemps.Items.Add(TabData(i))
        Next
        ' The first value of each ini list is the default, so the order of values in the ini
        ' decides what a fresh board uses.
        CboNbSet.SelectedIndex = 0
        CboNbPoin.SelectedIndex = 0
        CboTemps.SelectedIndex = 0
        ' on recupere la valeur du nombre de sets
        NombreSet = CInt(CboNbSet.SelectedItem)
        NombrePoin = CInt(CboNbPoin.SelectedItem)
        ' on dessine le score
        DessinPoinSet(NombreSet)
        ' on affecte les initiales des deux joueurs
        ChargeCboJoueurs(PathJoueur, "Personne")
    End Sub
    ''' <summary>
    ''' Loads every non-empty line of PathLst into LstNomTri, sorts it, splits each
    ''' "name*photo*flag" record into the three Tablo arrays, fills both player combos with
    ''' upper-cased names and selects ImaJ in both. A read error shows a not-found message and
    ''' leaves the combos as they were.
    ''' </summary>
    Private Sub ChargeCboJoueurs(ByVal PathJ As String, ByVal ImaJ As String)
        ' lecture du fichier des joeurs
        Dim StrLine As String
        LstNomTri.Items.Clear()
        Try
            Dim objReader As System.IO.StreamReader
            objReader = My.Computer.FileSystem.OpenTextFileReader(PathLst)
            Do
                StrLine = objReader.ReadLine()
                If StrLine <> "" Then
                    LstNomTri.Items.Add(StrLine)
                End If
            Loop Until StrLine Is Nothing
            objReader.Close()
        Catch ex As Exception
            MessageBox.Show(PathLst + " Introuvable !")
            Exit Sub
        End Try
        ' Sorting happens after loading, so the arrays below follow alphabetical order, not file
        ' order.
        LstNomTri.Sorted = True
        ' les nom joueurs
        Dim K As Integer = 0
        Dim L As Integer = LstNomTri.Items.Count
        ' charge le Joueur 1 avec la photo adhoc
        ' on crée un tableaux pour stocker les nomns affichés, Pictures, Flags
        TabloPhoto = Nothing
        ' ReDim with upper bound L gives L+1 slots, one more than the number of entries.
        ReDim TabloPhoto(L)
        TabloFlag = Nothing
        ReDim TabloFlag(L)
        TabloNom = Nothing
        ReDim TabloNom(L)
        ' on remplit le Combo1
        CboNomJ1.Items.Clear()
        CboNomJ2.Items.Clear()
        For Each Item As String In LstNomTri.Items
            ' Each record needs at least two "*" separators; with fewer, reading TabData(2) raises
            ' an index error.
            Explode(Item, "*") ' 3 Données / Nom, Picture, Flag
            TabloNom(K) = TabData(0)
            TabloPhoto(K) = TabData(1)
            TabloFlag(K) = TabData(2)

            CboNomJ1.Items.Add(UCase(TabData(0)))
            CboNomJ2.Items.Add(UCase(TabData(0)))
            K = K + 1
        Next
        ' The list must hold the entry named by ImaJ, compared in upper case; setting
        ' SelectedIndex fires CboNomJ1_SelectedIndexChanged, which shows the picture and name.
        CboNomJ1.SelectedIndex = CboNomJ1.Items.IndexOf(UCase(ImaJ))
        ' Both combos hold the same items in the same order, so the index found in CboNomJ1 is
        ' valid for CboNomJ2.
        CboNomJ2.SelectedIndex = CboNomJ1.Items.IndexOf(UCase(ImaJ))
        AffPicts(CboNomJ1.SelectedIndex, 1)
        AffPicts(CboNomJ1.SelectedIndex, 2)
    End Sub
    ''' <summary>
    ''' Shows the photo and flag at index IndexPict for player NoJou. A missing photo for anyone but
    ''' PERSONNE reloads the list, which resets both players to PERSONNE; the name test keeps that
    ''' reload from repeating when the PERSONNE photo is missing too. A missing flag leaves the
    ''' previous flag image.
    ''' </summary>
    Private Sub AffPicts(ByVal IndexPict As Integer, ByVal NoJou As Integer)

        If NoJou = 1 Then
            'Affectation de la Pict Jou1
            If System.IO.File.Exists(PathJoueur + "\" + TabloPhoto(IndexPict)) Then
                PictJou1.BackgroundImage = System.Drawing.Image.FromFile(PathJoueur + "\" + TabloPhoto(IndexPict))
            ElseIf UCase(TabloNom(IndexPict)) <> "PERSONNE" Then
                ' Non trouvée ... on recharge les joueurs (sauf si c'est déjà Personne)
                ChargeCboJoueurs(PathJoueur, "Personne")
            End If
            PictJou1.BackgroundImageLayout = ImageLayout.Stretch
            'Affectation du Flag Jou1
            If System.IO.File.Exists(PathPays + TabloFlag(IndexPict)) Then
                PictFlag1.BackgroundImage = System.Drawing.Image.FromFile(PathPays + TabloFlag(IndexPict))
                PictFlag1.BackgroundImageLayout = ImageLayout.Stretch
            End If
        Else
            'Affectation de la Pict Jou2
            If System.IO.File.Exists(PathJoueur + "\" + TabloPhoto(IndexPict)) Then
                PictJou2.BackgroundImage = System.Drawing.Image.FromFile(PathJoueur + "\" + TabloPhoto(IndexPict))

            ElseIf UCase(TabloNom(IndexPict)) <> "PERSONNE" Then
                ' Non trouvée ... on recharge les joueurs (sauf si c'est déjà Personne)
                ChargeCboJoueurs(PathJoueur, "Personne")
            End If
            PictJou2.BackgroundImageLayout = ImageLayout.Stretch
            'Affectation du Flag Jou2
            If System.IO.File.Exists(PathPays + TabloFlag(IndexPict)) Then
                PictFlag2.BackgroundImage = System.Drawing.Image.FromFile(PathPays + TabloFlag(IndexPict))
                PictFlag2.BackgroundImageLayout = ImageLayout.Stretch
            End If
        End If

    End Sub
    ''' <summary>
    ''' The result goes into the shared TabData field rather than a return value.
    ''' </summary>
    Private Sub Explode(ByVal chaine As String, ByVal sep As String)

        ' proc pour qu'à partir d'une chaine avec un separateur "sep", on recupere les infos dans le tabData
        TabData = Split(chaine, sep)

    End Sub
    ''' <summary>
    ''' Toggles the settings panel. PictJou1 is sent back first so the panel can cover it, and
    ''' hiding gives focus back to the form.
    ''' </summary>
    Private Sub ImgParam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgParam.Click
        ' On montre les parametres
        If Not PnlParam.Visible Then
            ' Avant de passer dessus il faut lui envoyer la pict du joueur
            PictJou1.SendToBack()
            PnlParam.Visible = True
            PnlParam.BringToFront()
        Else
            PnlParam.Visible = False
            Me.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Redraws the score grid as soon as the number of sets changes.
    ''' </summary>
    Private Sub CboNbSet_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboNbSet.SelectedIndexChanged
        NombreSet = CInt(CboNbSet.SelectedItem)
        DessinPoinSet(NombreSet)
    End Sub
    ''' <summary>
    ''' Builds the score grid inside PnlScores: for each set a player 1 label, a separator picture
    ''' and a player 2 label, stacked in one column per set. Cell size comes from the Lab control
    ''' once the configured font is set, and the panel position comes from the PosScor entry for the
    ''' set count.
    ''' </summary>
    Private Sub DessinPoinSet(ByVal NbSets As Integer)
        ' on initialise et supprime tout
        PnlScores.Controls.Clear()
        ' On construit le score
        Dim Marge As Integer = 5 ' marge
        Dim WidLab As Integer = 20 ' largeur separation
        Dim WidLabReel As Integer  ' largeur reel
        Dim HatLab As Integer        ' hauteur label score
        Dim HatLblSet As Integer = 15  ' hauteur labels sets / nom joueur
        Dim HatSepar As Integer = 5        ' hauteur separateur
        '
        ' ********* Panel scores ********
        ' lire les palettes de couleur depuis le fich ini
        Explode(ForcolNom1, ",")
        Dim Forcol1 As Integer = CInt(TabData(0))
        Dim Forcol2 As Integer = CInt(TabData(1))
        Dim Forcol3 As Integer = CInt(TabData(2))
        Explode(ForcolNom2, ",")
        Dim Forcol21 As Integer = CInt(TabData(0))
        Dim Forcol22 As Integer = CInt(TabData(1))
        Dim Forcol23 As Integer = CInt(TabData(2))
        Explode(BckColPnls, ",")
        Dim Bckcol1 As Integer = CInt(TabData(0))
        Dim Bckcol2 As Integer = CInt(TabData(1))
        Dim Bckcol3 As Integer = CInt(TabData(2))

        Explode(FonColPnls, ",")

        Dim style As System.Drawing.FontStyle
        Dim Font1 As System.Drawing.Font
        'on determine si le troisieme parametre et un style et sa valeur
        If UCase(TabData(2).Trim) = "GRAS" Then
            style = FontStyle.Bold
        ElseIf UCase(TabData(2).Trim) = "NORMAL" Then
            style = FontStyle.Regular
        End If
        ' Style stays at the default Regular when the word is neither GRAS nor NORMAL.
        Font1 = New System.Drawing.Font(TabData(0).Trim, CInt(TabData(1)), style)
        Lab.Font = Font1
        ' Lab serves as a measuring template: its size with Font1 becomes every score cell's width
        ' and height.
        WidLabReel = Lab.Width
        HatLab = Lab.Height
        '
        Dim LargPnl As Integer = NbSets * WidLabReel + (NbSets - 1) * WidLab + (NbSets - 1) * Marge
        ' Two score rows, two label bands, one separator and two margins: with cells 30 high, 60 +
        ' 30 + 5 + 10 = 105.
        Dim HautPnl As Integer = 2 * HatLab + 2 * HatLblSet + HatSepar + 2 * Marge
        PnlScores.Size = New System.Drawing.Size(LargPnl, HautPnl)
        ' Only 1, 3 and 5 sets have a position key and filled PosSets entries, so the set list in the
        ' ini should contain only these values.
        If NbSets = 1 Then
            Explode(PosScor1, ",")
        ElseIf NbSets = 3 Then
            Explode(PosScor3, ",")
        ElseIf NbSets = 5 Then
            Explode(PosScor5, ",")
        End If
        PnlScores.Location = New System.Drawing.Point(CInt(TabData(0)), CInt(TabData(1)))
        ' matrice des leblsets / score /separateur
        Dim PosSets(5, 3, 5) As Integer
        PosSets(1, 1, 0) = Marge
        PosSets(1, 1, 1) = Marge + HatLab + HatLblSet
        PosSets(1, 2, 0) = Marge
        PosSets(1, 1, 2) = PosSets(1, 1, 1) + HatSepar + HatLblSet
        PosSets(3, 1, 0) = Marge
        PosSets(3, 1, 1) = Marge + HatLab + HatLblSet
        PosSets(3, 1, 2) = PosSets(3, 1, 1) + HatSepar + HatLblSet
        PosSets(3, 2, 0) = Marge
        PosSets(3, 2, 1) = Marge + WidLabReel + WidLab
        PosSets(3, 2, 2) = PosSets(3, 2, 1) + WidLabReel + WidLab
        PosSets(5, 1, 0) = Marge
        PosSets(5, 1, 1) = Marge + HatLab + HatLblSet
        PosSets(5, 1, 2) = PosSets(5, 1, 1) + HatSepar + HatLblSet
        PosSets(5, 1, 3) = PosSets(5, 1, 2) + HatSepar + HatLblSet
        PosSets(5, 1, 4) = PosSets(5, 1, 3) + HatSepar + HatLblSet
        PosSets(5, 2, 0) = Marge
        PosSets(5, 2, 1) = Marge + WidLabReel + WidLab
        PosSets(5, 2, 2) = PosSets(5, 2, 1) + WidLabReel + WidLab
        PosSets(5, 2, 3) = PosSets(5, 2, 2) + WidLabReel + WidLab
        PosSets(5, 2, 4) = PosSets(5, 2, 3) + WidLabReel + WidLab
        For i = 0 To NbSets - 1

            ' ajoute les labels relatifs aux resultats
            LblResult1.Add(New Label)
            PnlScores.Controls.Add(LblResult1.Item(i))
            With LblResult1.Item(i)
                .Location = New Point(PosSets(NbSets, 2, i), PosSets(NbSets, 1, 0))
                .Size = New Size(WidLabReel, HatLab)
                ' Names 10+i and 20+i mark the player 1 and player 2 cells of set i.
                .Name = (10 + i).ToString
                .ForeColor = Color.FromArgb(Forcol1, Forcol2, Forcol3)
                .BackColor = Color.FromArgb(Bckcol1, Bckcol2, Bckcol3)
                .Text = "00"
                .Font = Font1
                .TextAlign = ContentAlignment.MiddleCenter
                .AutoSize = True

            End With
            ' The set-won counters sit 70 pixels left of PnlScores, in its parent's coordinates,
            ' level with each player's row; each pass of the loop places them again and resets
            ' them to 0.
            With LblSetga1
                .Location = New Point(PnlScores.Left - 70, PnlScores.Top + Marge)
                .Font = Font1
                .ForeColor = Color.FromArgb(Forcol1, Forcol2, Forcol3)
                .BackColor = Color.FromArgb(Bckcol1, Bckcol2, Bckcol3)
                .Text = "0"
                .TextAlign = ContentAlignment.MiddleCenter
                .AutoSize = True
            End With

            ' on ajoute les separateurs
            Dim ImCl As System.Windows.Forms.PictureBox
            ImCl = New System.Windows.Forms.PictureBox
            With ImCl
                .Location = New Point(PosSets(NbSets, 2, i), PosSets(NbSets, 1, 1))
                .Size = New Size(WidLabReel, HatSepar)
                .Name = (6).ToString
                ' Separator path is relative to the application folder; without the file the box
                ' stays empty.
                If (System.IO.File.Exists(Cheminorg + "\" + Separat)) Then
                    .BackgroundImage = System.Drawing.Image.FromFile(Cheminorg + "\" + Separat)
                    .BackgroundImageLayout = ImageLayout.Stretch
                End If
            End With

            PnlScores.Controls.Add(ImCl)
            ' ajoute les label relatifs aux joueur 2
            LblResult2.Add(New Label)
            PnlScores.Controls.Add(LblResult2.Item(i))

            With LblResult2.Item(i)
                .Size = New Size(WidLabReel, HatLab)
                .Location = New Point(PosSets(NbSets, 2, i), PosSets(NbSets, 1, 2))
                .Name = (20 + i).ToString
                .ForeColor = Color.FromArgb(Forcol21, Forcol22, Forcol23)
                .Text = "00"
                .Font = Font1
                .TextAlign = ContentAlignment.MiddleCenter
                .AutoSize = True
            End With
            With LblSetga2
                ' Marge + HatLab + HatSepar + 2*HatLblSet equals the player 2 row offset, e.g. 5 +
                ' 30 + 5 + 30 = 70.
                .Location = New Point(PnlScores.Left - 70, PnlScores.Top + Marge + HatLab + HatSepar + 2 * HatLblSet)
                .Font = Font1
                .ForeColor = Color.FromArgb(Forcol21, Forcol22, Forcol23)
                .BackColor = Color.FromArgb(Bckcol1, Bckcol2, Bckcol3)
                .Text = "0"
                .TextAlign = ContentAlignment.MiddleCenter
                .AutoSize = True
            End With
        Next
    End Sub
    ''' <summary>
    ''' Also refreshes LblDistance, the target shown on screen.
    ''' </summary>
    Private Sub CboNbPoin_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboNbPoin.SelectedIndexChanged
        NombrePoin = CInt(CboNbPoin.SelectedItem)
        LblDistance.Text = NombrePoin.ToString
    End Sub
    ''' <summary>
    ''' Only changes where the next countdown starts; a running one keeps its DecomptEchauff.
    ''' </summary>
    Private Sub CboTemps_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboTemps.SelectedIndexChanged
        TanEchauff = CInt(CboTemps.SelectedItem)
    End Sub
    ''' <summary>
    ''' Each click toggles the chrono display; showing it starts the countdown from TanEchauff,
    ''' while hiding it does not stop Timer1.
    ''' </summary>
    Private Sub ImgChrono_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgChrono.Click
        LblTimer.Visible = Not LblTimer.Visible
        LblTimer.Text = ""
        If LblTimer.Visible Then
            ' mise en place de la valeur du compte a rebours 
            DecomptEchauff = TanEchauff
            ImgRazChrono.Visible = True
            Timer1.Enabled = True
            Timer1.Start()
        Else
            ImgRazChrono.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Starts the countdown again from the full warm-up time.
    ''' </summary>
    Private Sub ImgRazChrono_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgRazChrono.Click
        DecomptEchauff = TanEchauff
        Timer1.Start()
    End Sub
    ''' <summary>
    ''' White marker for player 1, yellow for player 2.
    ''' </summary>
    Private Sub PositBille()
        ' mise en place de la petite bille....
        If jouEncour = 1 Then
            ImgBlanc.Visible = True
            ImgJaune.Visible = False
        Else
            ImgBlanc.Visible = False
            ImgJaune.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Timer1 serves two purposes. While LblTimer is shown and time is left it counts down the
    ''' warm-up, and no automatic validation happens during that time.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        ' tests pour variables de contrôle


        If LblTimer.Visible And DecomptEchauff > 0 Then
            ' on affiche le temps
            DecomptEchauff -= 1
            LblTimer.Text = InitT1(DecomptEchauff)
            ' Stopping at zero also pauses the latency count until the next digit starts Timer1
            ' again.
            If DecomptEchauff = 0 Then Timer1.Stop()
        Else
            ' on est là uniquement pour fermer en un nombre de secondes donné.....
            CompteurLatence += 1
            ' Equality test: each digit resets the counter and EvolScore stops Timer1, so it fires
            ' once per entry.
            If CompteurLatence = TempsLatence Then
                EvolScore()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Formats a second count as "m : ss". 125 gives Minutes 2 and remainder 5, padded to "2 : 05";
    ''' 600 gives "10 : 00". It also stops Timer1 when the result is 0 : 00.
    ''' </summary>
    Private Function InitT1(ByVal timaff As Integer) As String
        Dim Secondes As Double
        Dim Minutes As Double
        Dim CtrlSecondes As Double
        Dim AffSecondes As String
        Dim AffTimer As String
        Minutes = timaff \ 60
        CtrlSecondes = timaff - Minutes * 60
        If Len(CtrlSecondes.ToString) < 2 Then
            AffSecondes = "0"
        Else
            AffSecondes = ""
        End If
        Secondes = CtrlSecondes
        AffTimer = Minutes.ToString + " : " + AffSecondes + Secondes.ToString
        If Minutes = 0 And Secondes = 0 Then
            Timer1.Stop()
        End If
        Return AffTimer
    End Function
    ''' <summary>
    ''' The combo index is also the index into the Tablo arrays, since both follow the sorted player
    ''' list.
    ''' </summary>
    Private Sub CboNomJ1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboNomJ1.SelectedIndexChanged
        Dim Indi As Integer = CboNomJ1.SelectedIndex
        ' on Affiche la pict du joueuer 1
        AffPicts(Indi, 1)
        ' on met le nom correctement
        LblNom1.Text = TabloNom(Indi)
    End Sub
    Private Sub CboNomJ2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboNomJ2.SelectedIndexChanged
        Dim Indi As Integer = CboNomJ2.SelectedIndex
        ' on Affiche la pict du joueuer 2
        AffPicts(Indi, 2)
        ' on met le nom correctement
        LblNom2.Text = TabloNom(Indi)
    End Sub
    ''' <summary>
    ''' Builds the special keypad as a 4 x 5 grid of picture boxes named 1 to 20, each showing the
    ''' ListeImages slot of its own number. Square size is the configured width divided by 4, e.g.
    ''' 200 gives 50, and the panel is then 55*4 by 55*5 with spacing. Every click goes to
    ''' PictNo_Click.
    ''' </summary>
    Private Sub ConstruitClavier()
        Dim WidSq As Integer
        Dim HatSq As Integer
        Dim nbcol As Integer = 4            ' nombre de colonnes du clavier
        Dim nblign As Integer = 5           ' nombre de lignnes du clavier
        Dim ImNo As Integer = 0
        Explode(SizPnlClavier, ",")
        ' The / gives a Double and CInt rounds half to even, so 210 gives 52.5 and then 52.
        WidSq = CInt(CInt(TabData(0)) / nbcol)
        HatSq = WidSq
        With PnlClavier
            .ColumnCount = nbcol
            .RowCount = nblign
            .Width = (WidSq + 5) * nbcol
            .Height = (HatSq + 5) * nblign
        End With
        For i As Integer = 0 To PnlClavier.RowCount - 1
            For j As Integer = 0 To PnlClavier.ColumnCount - 1
                ' Incremented before use, so names run 1 to 20 and slot 0 of ListeImages is not
                ' shown here.
                ImNo = ImNo + 1
                Dim ImCl As System.Windows.Forms.Control
                ImCl = New System.Windows.Forms.PictureBox
                With ImCl
                    .Size = New Size(WidSq, HatSq)
                    .Name = ImNo.ToString
                    If (System.IO.File.Exists(PathImage + ListeImages(ImNo))) Then
                        .BackgroundImage = System.Drawing.Image.FromFile(PathImage + ListeImages(ImNo))
                        .BackgroundImageLayout = ImageLayout.Stretch
                    End If
                End With
                PnlClavier.Controls.Add(ImCl, j, i)
                AddHandler ImCl.Click, AddressOf PictNo_Click
            Next
        Next
        Me.Controls.Add(PnlClavier)

        ' Left visible here; Init hides it again.
        PnlClavier.Visible = True
        Explode(LocPnlClavier, ",")
        PnlClavier.Location = New System.Drawing.Point(CInt(TabData(0)), CInt(TabData(1)))
    End Sub
    ''' <summary>
    ''' Boxes 1 to 16 add their own number as text to the entry, so box 12 adds "12"; boxes 17 to 20
    ''' are minus, clear, player switch and enter.
    ''' </summary>
    Private Sub PictNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ImCho As PictureBox
        If LblFinPartie.Visible Then Exit Sub
        ImCho = CType(sender, PictureBox)
        ' On s'occupe des valeurs de valeurs
        If CInt(ImCho.Name) < 17 Then
            LblEncours.Text = ImCho.Name
            ColorEncours()
            ComposeSerie(ImCho.Name)
        Else
            Select Case ImCho.Name
                Case "17" ' - signe moins
                    ' Sets rather than toggles, and does not recolour LblEncours, unlike the
                    ' keyboard minus.
                    FlagMoins = True
                Case "18" ' clear
                    LblEncours.Text = "0"
                    SerieComposee = ""
                    ' Stopping Timer1 keeps the latency count from validating the cleared entry.
                    Timer1.Stop()
                Case "19" ' etoile
                    ' Tirage au sort on inverse le servant
                    If jouEncour = 1 Then
                        jouEncour = 2
                    Else
                        jouEncour = 1
                    End If
                    PositBille()
                Case "20" ' entree
                    EvolScore()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Applies the pending entry to the current player: the entry, negated when FlagMoins is set,
    ''' is added and the result held within 0..NombrePoin. With target 50, score 45 and entry 8, 53
    ''' is cut to 50, which offers validation. A validated set copies both scores into the cells of
    ''' SetEncours, gives the set to the higher score (a tie goes to player 2), resets both scores
    ''' and moves SetEncours on.
    ''' </summary>
    Private Sub EvolScore()
        Dim Scor As Integer
        Dim NombPoinMatch As Integer
        ' on met le score du set en cours
        ' on stoppe le Timer pour eviter le "zap" certains joueur peuvent rajouter des valeurs pendant que le compteur défile
        Timer1.Enabled = False
        Timer1.Stop()
        NombPoinMatch = NombrePoin

        ' An empty entry counts as 0, so Enter with no digits still refreshes the ratios and may
        ' offer validation if the score already equals the target.
        If LblEncours.Text = "" Then
            LblEncours.Text = "0"
        End If
        Dim Sens As Integer = CInt(LblEncours.Text)
        If FlagMoins Then
            Sens *= -1
            FlagMoins = False
            ' on remet en vert
            ColorEncours()
        End If

        If LblScore1.Text = "" Or LblScore1.Text = "NaN" Then LblScore1.Text = "0"
        If LblScore2.Text = "" Or LblScore2.Text = "NaN" Then LblScore2.Text = "0"


        ' Evolution du score pour le Joueur 1
        If jouEncour = 1 Then
            Scor = CInt(LblScore1.Text)
            ' After this holding step, Scor + Sens is the new score in every branch: 0 below zero,
            ' the target above it.
            If Scor + Sens < 0 Then
                Scor = 0
                Sens = 0
            End If
            ' on Empeche score superieur au score n-1
            If Scor + Sens > NombPoinMatch Then
                Scor = NombPoinMatch
                Sens = 0
            End If
            LblScore1.Text = (Scor + Sens).ToString

        Else
            Scor = CInt(LblScore2.Text)
            ' on Empeche le Score < 0 On met le score à 0
            If Scor + Sens < 0 Then
                Scor = 0
                Sens = 0
            End If
            ' on Empeche score superieur au score n-1
            If Scor + Sens > NombPoinMatch Then
                Scor = NombPoinMatch
                Sens = 0
            End If
            LblScore2.Text = (Scor + Sens).ToString
        End If

        AffMoyenne()

        'on efface ce qui est dans la serie composee .....
        'on efface LblEncours
        'on efface la SerieComposee
        LblEncours.Text = ""
        SerieComposee = ""
        ' Demonstration limit: any score above 16 ends the trial and resets the board before
        ' validation is considered.
        If (Scor + Sens) > 16 And Not (AppliEnr1) Then
            MessageBox.Show("Fin de l'essai", "DEMONSTRATION CINQQUILLES")
            Init()
            Exit Sub
        End If
        ' on teste si c'est un set gagnant si le score = nombre de points à atteindre
        Dim RepResult As Integer
        ' Validation is only offered when the score lands exactly on the target; otherwise
        ' RepResult stays 0, which is not vbYes.
        If Scor + Sens = NombPoinMatch Then
            RepResult = MessageBox.Show("Peut-on valider le Set", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        End If
        If RepResult = vbYes Then
            ' A zero score is written as "00" to match the empty cell format.
            LblResult1.Item(SetEncours).Text = IIf(CInt(LblScore1.Text) = 0, "00", LblScore1.Text)
            LblResult2.Item(SetEncours).Text = IIf(CInt(LblScore2.Text) = 0, "00", LblScore2.Text)
            'on incremente le compteur joueur gagnant
            If CInt(LblScore1.Text) > CInt(LblScore2.Text) Then
                LblSetga1.Text = (CInt(LblSetga1.Text) + 1).ToString
            Else
                LblSetga2.Text = (CInt(LblSetga2.Text) + 1).ToString
            End If
            SetEncours += 1
            LblScore1.Text = "00"
            LblScore2.Text = "00"
            LblMoy1.Text = String.Format(Formatmoy3, 0)
            LblMoy2.Text = String.Format(Formatmoy3, 0)
        End If
        ' From here LblFinPartie blocks every input handler until Init hides it.
        If SetEncours = NombreSet Then
            LblFinPartie.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Builds the standard keypad: butsa maps each cell of a 6 x 4 grid to a ListeImages slot, with
    ''' 100 marking an empty cell. Cells are placed by absolute position, so the zero (slot 23) can
    ''' span two columns and slots 21 and 22 two rows over the empty cells beside them. Each box is
    ''' named by its row and column digits, which AffectNo_Click uses to pick the action.
    ''' </summary>
    Private Sub ClavierSTD()
        Dim nbcol As Integer = 4 ' #################################################
        Dim nblign As Integer = 6 ' ### a ne pas modifier la valeur de ces var ###
        Dim WidSep As Integer = 5 ' largeur separateur
        Dim absc As Integer
        Dim ordo As Integer ' #################################################

        ' premier tableau pour determiner les index de ListeImages...

        Dim butsa(nblign, nbcol) As Integer
        butsa(1, 1) = 26
        butsa(1, 2) = 27
        butsa(1, 3) = 28
        butsa(1, 4) = 29


        butsa(2, 1) = 18
        butsa(2, 2) = 30
        butsa(2, 3) = 19
        butsa(2, 4) = 17

        butsa(3, 1) = 7
        butsa(3, 2) = 8
        butsa(3, 3) = 9
        butsa(3, 4) = 22


        butsa(4, 1) = 4
        butsa(4, 2) = 5
        butsa(4, 3) = 6
        butsa(4, 4) = 100


        butsa(5, 1) = 1
        butsa(5, 2) = 2
        butsa(5, 3) = 3
        butsa(5, 4) = 21

        butsa(6, 1) = 23
        butsa(6, 2) = 100
        butsa(6, 3) = 31
        butsa(6, 4) = 100
        Dim WidSq As Integer
        Dim HatSq As Integer
        Explode(SizPnlClavier, ",")
        ' Same square size as the special keypad: configured width divided by four.
        WidSq = CInt(CInt(TabData(0)) / nbcol)
        HatSq = WidSq
        With PnlClavierSTD
            .Width = (WidSq + WidSep) * nbcol
            .Height = (HatSq + WidSep) * nblign
        End With
        For i As Integer = 1 To nblign
            For j As Integer = 1 To nbcol
                ' With squares 50 wide: column 2 starts at 5*2 + 50 = 60, row 3 at 15 + 100 = 115.
                absc = (WidSep * j) + (WidSq * (j - 1))
                ordo = (WidSep * i) + (HatSq * (i - 1))
                Dim ImCl As System.Windows.Forms.Control
                ImCl = New System.Windows.Forms.PictureBox
                ' Two squares plus the 5-pixel gap between them.
                Dim LargDeux As Integer = WidSq * 2 + 5
                With ImCl
                    If butsa(i, j) <> 100 Then
                        If butsa(i, j) = 23 Then
                            ' c'est le 0 on lui donne la largeur de deux cases
                            .Size = New Size(LargDeux, HatSq)
                        ElseIf butsa(i, j) = 21 Or butsa(i, j) = 22 Then
                            ' cest le plus ou l'entree. On les double en vertical
                            .Size = New Size(WidSq, HatSq * 2 + 5)
                        Else
                            .Size = New Size(WidSq, HatSq)
                        End If

                        .Location = New Point(absc, ordo)
                        ' Joined digits: row 6 column 1 becomes "61", the zero key.
                        .Name = (i & j).ToString
                        If (System.IO.File.Exists(PathImage + ListeImages(butsa(i, j)))) Then
                            .BackgroundImage = System.Drawing.Image.FromFile(PathImage + ListeImages(butsa(i, j)))
                            .BackgroundImageLayout = ImageLayout.Stretch
                        End If
                    End If
                End With
                ' Empty cells are not added, which leaves room for the oversized keys.
                If butsa(i, j) <> 100 Then
                    PnlClavierSTD.Controls.Add(ImCl)
                    AddHandler ImCl.Click, AddressOf AffectNo_Click
                End If
            Next
        Next
        Explode(LocPnlClavierSTD, ",")
        PnlClavierSTD.Location = New System.Drawing.Point(CInt(TabData(0)), CInt(TabData(1)))
    End Sub
    ''' <summary>
    ''' Dispatches by the row-column name set in ClavierSTD: 61 zero, 51-53, 41-43 and 31-33 digits
    ''' 1 to 9, 54 enter, 24 minus, 21 clear, 22 slash action, 23 player switch; other names do
    ''' nothing.
    ''' </summary>
    Private Sub AffectNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ImCho As PictureBox

        If LblFinPartie.Visible Then Exit Sub
        ImCho = CType(sender, PictureBox)
        ' On s'occupe des valeurs de valeurs
        Select Case CInt(ImCho.Name)
            Case 61 ' 0
                Touche0()
            Case 51 ' 1
                ComposeSerie("1")
            Case 52 ' 2
                ComposeSerie("2")
            Case 53 ' 3
                ComposeSerie("3")
            Case 41 ' 4
                ComposeSerie("4")
            Case 42 ' 5
                ComposeSerie("5")
            Case 43
                ComposeSerie("6")
            Case 31
                ComposeSerie("7")
            Case 32
                ComposeSerie("8")
            Case 33
                ComposeSerie("9")
            Case 54
                EvolScore()
            Case 24
                Moinsunencours()
            Case 34 'etoile
            Case 11
            Case 12
            Case 13
            Case 14
            Case 21
                ' Same clear as box 18 of the special keypad.
                LblEncours.Text = "0"
                SerieComposee = ""
                Timer1.Stop()
            Case 22
                ToucheSlash()
            Case 23
                InverseJoueur()
            Case 63
        End Select
    End Sub
    ''' <summary>
    ''' Toggles between player 1 and 2 and updates the marker; used by the * key and the standard
    ''' keypad's star.
    ''' </summary>
    Private Sub InverseJoueur()
        ' Tirage au sort on inverse le servant
        If jouEncour = 1 Then
            jouEncour = 2
        Else
            jouEncour = 1
        End If
        PositBille()

    End Sub
    Private Sub Touche0()
        If SerieComposee = "" Then
            ' Trigger5 is advanced by presses and cleared by the Timer5 tick a second after the
            ' first one. A press made while it is already 2 runs the action. So on an empty entry,
            ' three 0 presses within a second clear the score, while a single 0 does nothing.
            Select Case Trigger5
                Case 2 ' effacer le 0
                    Trigger5 = 0
                    Timer5.Enabled = False
                    ZeroScore()
                    Exit Sub
                Case Else
                    Trigger5 += 1
                    Timer5.Enabled = True
            End Select
        Else
            ' With digits already typed, 0 is an ordinary digit.
            ComposeSerie("0")
        End If

    End Sub
    ''' <summary>
    ''' Uses the same counter and window as Touche0, so 0 presses on an empty entry and slash
    ''' presses both count toward the third press. The third press asks Windows to shut down after
    ''' three seconds.
    ''' </summary>
    Private Sub ToucheSlash()
        Select Case Trigger5
            Case 2
                Trigger5 = 0
                Timer5.Enabled = False
                Process.Start("C:\Windows\System32\shutdown.exe", "-s -t 3")
            Case Else
                Trigger5 += 1
                Timer5.Enabled = True
        End Select
    End Sub
    ''' <summary>
    ''' Leaves SerieComposee, the set count and the current player as they are.
    ''' </summary>
    Private Sub ZeroScore()
        ' Les scores du set en cours repartent de zero, comme a la validation d'un set
        LblScore1.Text = "00"
        LblScore2.Text = "00"
        LblMoy1.Text = String.Format(Formatmoy3, 0)
        LblMoy2.Text = String.Format(Formatmoy3, 0)
    End Sub
    ''' <summary>
    ''' LblEncours colour follows FlagMoins: red for a negative entry, green otherwise.
    ''' </summary>
    Private Sub ColorEncours()
        If FlagMoins Then
            Explode(ColRoug, ",")
        Else
            Explode(ColVert, ",")
        End If
        Me.LblEncours.ForeColor = Color.FromArgb(CInt(TabData(0)), CInt(TabData(1)), CInt(TabData(2)))
    End Sub
    Private Sub ImgInit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgInit.Click
        ' on initialise les valeurs
        Init()
    End Sub
    ''' <summary>
    ''' End stops the process at once, without the normal form closing.
    ''' </summary>
    Private Sub ImgQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgQuit.Click
        End
    End Sub
    ''' <summary>
    ''' Closes the triple-press window about one second after it opened.
    ''' </summary>
    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        ' permet de mettre a zero l'indicateur du timer
        Trigger5 = 0
        Timer5.Enabled = False
    End Sub
    Private Sub ImgClav_Click(sender As Object, e As EventArgs) Handles ImgClav.Click
        ' On affiche le clavier quelquonque
        Voirclavier()
    End Sub
    ''' <summary>
    ''' Switches which keypad Voirclavier will show and hides both, so the chosen one has to be
    ''' opened again; the button text names the layout the next click selects.
    ''' </summary>
    Private Sub BtnChxClav_Click(sender As Object, e As EventArgs) Handles BtnChxClav.Click
        If Clavieractif = 1 Then
            Clavieractif = 2
            BtnChxClav.Text = "Clavier standard"
        Else
            Clavieractif = 1
            BtnChxClav.Text = "Clavier spécial"
        End If
        PnlClavierSTD.Visible = False
        PnlClavier.Visible = False
    End Sub
    Private Sub Voirclavier()
        If Clavieractif = 1 Then
            PnlClavierSTD.Visible = Not PnlClavierSTD.Visible
        ElseIf Clavieractif = 2 Then
            PnlClavier.Visible = Not PnlClavier.Visible
        End If
    End Sub

    ''' <summary>
    ''' Clicking a score makes that player the one receiving entries.
    ''' </summary>
    Private Sub LblScore1_Click(sender As Object, e As EventArgs) Handles LblScore1.Click
        ' on permet de changer le premier servant au click
        jouEncour = 1
        PositBille()
    End Sub
    Private Sub LblScore2_Click(sender As Object, e As EventArgs) Handles LblScore2.Click
        ' on permet de changer le premier servant au click
        jouEncour = 2
        PositBille()
    End Sub
    ''' <summary>
    ''' Shows each player's score divided by the other's, only when both are above zero; otherwise
    ''' the previous ratios stay. Scores 30 and 20 give 1.500 and 0.667.
    ''' </summary>
    Private Sub AffMoyenne()
        If CInt(LblScore1.Text) > 0 And CInt(LblScore2.Text) > 0 Then
            Dim moyenne1 As Single = CSng(LblScore1.Text) / CSng(LblScore2.Text)
            LblMoy1.Text = String.Format(Formatmoy3, moyenne1)
            Dim moyenne2 As Single = CSng(LblScore2.Text) / CSng(LblScore1.Text)
            LblMoy2.Text = String.Format(Formatmoy3, moyenne2)
        End If
    End Sub


End Class
