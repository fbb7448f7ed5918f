' Runs a snooker scoreboard in a Windows Forms window. It reads layout and settings from an ini
' file, builds an on-screen keypad and a strip of ball pictures, and updates scores, best break,
' gap, points remaining and frames won as pots, fouls and turn changes come in from the keyboard
' or from clicks. Form1_Load sets the paths and calls Read_pool, then ConstruitClavier, then Init;
' Init reads the ini again, fills the combos and builds the ball strip. The handlers share
' form-level fields: jouEncour is the player at the table, Billeajouer is 1 when a red is due and
' 2 when a colour is due, and Phasefinale, Markfaute, FlagFree and ValRest track the frame.
' Explode leaves its result in TabData, so each caller reads TabData straight after calling it.
Imports System.IO

Public Class Form1

    Inherits System.Windows.Forms.Form

    Dim PathImage As String
    Dim PathIni As String
    Dim PathLst As String

    ''' <summary>
    ''' Startup folder of the application; every other path is built from it in Form1_Load.
    ''' </summary>
    Public Shared Property Cheminorg As String
    ''' <summary>
    ''' Colours are kept as "R,G,B" text and turned into a Color by Explode followed by
    ''' Color.FromArgb.
    ''' </summary>
    Protected Friend Const ColRoug As String = "255,0,0"
    Protected Friend Const ColVert As String = "0,255,0"
    ''' <summary>
    ''' Counts '/' presses while Timer5 runs; Timer5_Tick sets it back to 0.
    ''' </summary>
    Dim Trigger5 As Integer
    ''' <summary>
    ''' Counts Timer5 ticks since the last reset; it is cleared after three ticks or by ClearFrame.
    ''' </summary>
    Dim CptInact As Integer
    ''' <summary>
    ''' TabloPhoto, TabloFlag and TabloNom are parallel arrays in the sorted order of the player
    ''' list, so a combo's SelectedIndex indexes all three.
    ''' </summary>
    Dim TabloPhoto As String()
    Dim TabloFlag As String()
    Dim TabloNom As String()
    ''' <summary>
    ''' Index 0 holds the any-colour image and indexes 1 to 7 hold the ball images in order of point
    ''' value, so a ball's value picks its picture.
    ''' </summary>
    Dim Tablocolorbille As String()
    ''' <summary>
    ''' Keypad pictures indexed by key number 1 to 18; index 16 is never created.
    ''' </summary>
    Dim ImaApp(20) As PictureBox
    Dim PathClub As String
    Dim PathJoueur As String
    Dim PathPays As String
    ''' <summary>
    ''' Output of Explode, replaced on every call.
    ''' </summary>
    Dim TabData() As String
    Dim CheminImage As String
    Dim i As Integer
    Dim BckColPnls As String
    Dim FonColPnls As String
    Dim ForcolNom1 As String
    Dim ForcolNom2 As String
    Dim PnlClavier As New TableLayoutPanel
    Dim MemotxtNom1 As String
    Dim MemotxtNom2 As String
    Dim MemotxtScore As String
    Dim MemotxtBest As String
    Dim MemotxtSet As String
    Dim MemotxtEcar As String
    Dim MemotxtEncour As String
    Dim MemoColEncourt As String
    Dim MemotxtFin As String
    Dim MemotxtFrm As String
    ''' <summary>
    ''' Red and colour pairs completed; CalculReste counts each one as 8 points played.
    ''' </summary>
    Dim TabloEntrees As Integer
    ''' <summary>
    ''' Points in the current break; InverseJoueur clears it.
    ''' </summary>
    Dim MemoMax As Integer
    Dim TempsLatence As Integer
    Dim ListeImages As String()
    Dim LocPnlClavier As String
    Dim SizPnlClavier As String
    Dim LargeurTouche As Integer
    Dim Posb As Integer
    Dim Labelecar As String
    Dim Labelrest As String
    ''' <summary>
    ''' Highest score still available in the frame, starting at 147 (15 reds with blacks plus 27 for
    ''' the colours).
    ''' </summary>
    Dim ValRest As Integer
    Dim NbSet As String
    Dim NombreSet As Integer
    ''' <summary>
    ''' Value waiting to be added by EvolScore; RecupValeur or a ball click sets it.
    ''' </summary>
    Dim MemoTouche As Integer
    Dim Billeajouer As Integer
    Dim Phasefinale As Boolean
    Dim FinPartie As Boolean
    ''' <summary>
    ''' Sum of the colours potted in order once only the colours remain.
    ''' </summary>
    Dim Cumulbillecolor As Integer
    ''' <summary>
    ''' Index of the colour due in the colours phase; 1 is red, and 2 to 7 run from yellow to black.
    ''' </summary>
    Dim Indexcolor As Integer
    Dim Markfaute As Boolean
    ''' <summary>
    ''' Non-zero once a free ball has been claimed; it relaxes TestValid's red/colour check until
    ''' EvolScore sets it back to 0.
    ''' </summary>
    Dim FlagFree As Integer
    ''' <summary>
    ''' True only after a foul has been scored, which is when GereFree accepts a free-ball claim.
    ''' </summary>
    Dim FlagActfree As Boolean
    Dim jouEncour As Integer
    ''' <summary>
    ''' Set from the Secur checks in Form1_Load; when False, EvolScore restarts the scoreboard once
    ''' fewer than 100 points remain.
    ''' </summary>
    Dim AppliEnr As Boolean

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Cheminorg = Application.StartupPath
        PathImage = Cheminorg & "\Images\"
        PathIni = Cheminorg & "\ini\Snooker.ini"
        PathClub = Cheminorg & "\Clubs\"
        PathJoueur = Cheminorg & "\Joueurs\"
        PathPays = Cheminorg & "\Pays\"
        PathLst = Cheminorg & "\LstJoueurs.csv"
        ' ListeImages gets indexes 0 to 35 so Read_pool can store image names at 1 to 19;
        ' Tablocolorbille gets 0 to 8 for Init.
        ListeImages = Nothing
        ReDim ListeImages(35)
        Tablocolorbille = Nothing
        ReDim Tablocolorbille(8)
        ' Read_pool must run before ConstruitClavier, because it fills SizPnlClavier,
        ' LocPnlClavier and the key image names that the keypad reads.
        Read_pool()
        ConstruitClavier()
        ' The values returned by Secur decide AppliEnr; in some outcomes End closes the
        ' application before Init runs.
        Secur.RecupRepParent()
        Dim ctrl As Boolean = True
        If ctrl = True Then
            If Secur.LectureFichier() Then
                If Secur.Stringcle(Secur.Stringcle(517)) = Secur.Stringcle(517) Then
                    AppliEnr = False
                ElseIf Secur.Stringcle(Secur.Stringcle(517)) = Secur.Stringcle(517) + 1 Then
                    AppliEnr = True
                    Secur.RecupCodes()
                    Dim essai As String = Secur.FnRead("MonCode")
                    If essai Is Nothing Then
                        End
                    ElseIf essai.Length > 0 And essai <> "AAAAAAAA" Then
                        If essai <> Secur.CodeBase Then
                            End
                        End If
                    End If
                End If
            Else
                End
            End If
        End If
        ' Init runs only after the keypad exists, because ConstruitPnlBille sizes the ball strip
        ' from PnlClavier.
        Init()
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Parses the ini line by line: lines of two characters or fewer and lines starting with '#'
    ''' are skipped, "[Name]" sets the current section, and "key = value" lines apply to that
    ''' section. Example: "Size = 800,600" gives objet "Size" and valeur "800,600"; the key ends one
    ''' character before '=', and the value starts one character after it and is then trimmed.
    ''' </summary>
    Private Sub Read_pool()
        Dim objet As String
        Dim valeur As String = ""
        Dim stylepolice As FontStyle
        If Not File.Exists(PathIni) Then
            MessageBox.Show(PathIni & " Introuvable !")
            Exit Sub
        End If
        Try
            Using sr As StreamReader = File.OpenText(PathIni)
                Dim s As String
                Dim r As String = ""
                Do
                    objet = ""
                    valeur = ""
                    s = sr.ReadLine()
                    If Len(s) > 2 Then
                        If Not Mid(s, 1, 1) = "#" Then
                            If Mid(s, 1, 1) = "[" Then
                                ' For "[LblScore1]", IndexOf("]") is 10, so Mid(s, 2, 9) returns
                                ' "LblScore1".
                                r = Mid(s, 2, s.IndexOf("]") - 1)
                                ' Makes sure a control with the section's name exists before its
                                ' keys are applied.
                                Testobjet(r)
                            Else
                                objet = Mid(s, 1, s.IndexOf("=") - 1)
                                valeur = Mid(s, s.IndexOf("=") + 2, Len(s))
                            End If
                            valeur = valeur.Trim
                            ' Section lines leave objet empty, so they apply nothing beyond
                            ' setting r.
                            If Not objet = "" Then
                                ' Section "ME" targets the form itself; any other section targets
                                ' the top-level control whose name matches r.
                                If UCase(r) = "ME" Then
                                    Select Case UCase(objet)
                                        Case "LOCATION"
                                            Explode(valeur, ",")
                                            Me.Location = New Point(CInt(TabData(0)), CInt(TabData(1)))
                                        Case "SIZE"
                                            Explode(valeur, ",")
                                            Me.Size = New Size(CInt(TabData(0)), CInt(TabData(1)))
                                        Case "BACKCOLOR"
                                            Explode(valeur, ",")
                                            Me.BackColor = Color.FromArgb(CInt(TabData(0)), CInt(TabData(1)), CInt(TabData(2)))
                                        Case "PICTURE"
                                            CheminImage = PathImage & valeur
                                            If System.IO.File.Exists(CheminImage) Then
                                                Me.BackgroundImage = System.Drawing.Image.FromFile(CheminImage)
                                                Me.BackgroundImageLayout = ImageLayout.Stretch
                                            End If
                                        Case "DELAI"
                                            TempsLatence = CInt(valeur)
                                    End Select
                                Else
                                    Select Case UCase(objet)
                                        Case "LOCATION"
                                            Explode(valeur, ",")
                                            Me.Controls().Item(r).Location = New Point(CInt(TabData(0)), CInt(TabData(1)))
                                        Case "SIZE"
                                            Explode(valeur, ",")
                                            Me.Controls().Item(r).Size = New Size(CInt(TabData(0)), CInt(TabData(1)))
                                        Case "BACKCOLOR"
                                            ' "0,0,0" means transparent here, not black.
                                            If valeur = "0,0,0" Then
                                                Me.Controls().Item(r).BackColor = Color.Transparent
                                            Else
                                                ' LblEncour's configured colour is remembered so
                                                ' EvolScore can restore it after the red foul and
                                                ' green free-ball colours.
                                                If r = "LblEncour" Then MemoColEncourt = valeur
                                                Explode(valeur, ",")
                                                Me.Controls().Item(r).BackColor = Color.FromArgb(CInt(TabData(0)), CInt(TabData(1)), CInt(TabData(2)))
                                            End If
                                        Case "FORECOLOR"
                                            Explode(valeur, ",")
                                            Me.Controls().Item(r).ForeColor = Color.FromArgb(CInt(TabData(0)), CInt(TabData(1)), CInt(TabData(2)))
                                            If UCase(r) = "LBLSCORE1" Then
                                                ForcolNom1 = valeur
                                            ElseIf UCase(r) = "LBLSCORE2" Then
                                                ForcolNom2 = valeur
                                            End If
                                        Case "TEXT"
                                            ' The ini text of LblEcar and LblRest is kept because
                                            ' LblRest is later rebuilt as this prefix followed by
                                            ' ValRest.
                                            If r = "LblEcar" Then
                                                Labelecar = valeur
                                            ElseIf r = "LblRest" Then
                                                Labelrest = valeur
                                            End If
                                            Me.Controls().Item(r).Text = valeur
                                        Case "TEXTFIN"
                                            MemotxtFin = valeur
                                        Case "TEXTFRM"
                                            MemotxtFrm = valeur
                                        Case "FONT"
                                            Explode(valeur, ",")
                                            ' FONT is "name,size,style", where the style is GRAS
                                            ' or NORMAL.
                                            If UCase(TabData(2).Trim) = "GRAS" Then
                                                stylepolice = FontStyle.Bold
                                            ElseIf UCase(TabData(2).Trim) = "NORMAL" Then
                                                stylepolice = FontStyle.Regular
                                            End If
                                            Dim ff2 As New Font(TabData(0).Trim, CInt(TabData(1)), stylepolice)
                                            Me.Controls().Item(r).Font = ff2
                                        Case "VISIBLE"
                                            Me.Controls().Item(r).Visible = CBool(valeur)
                                        Case "PICTURE"
                                            ' Control pictures are relative to the startup folder,
                                            ' while the form's own PICTURE is relative to the
                                            ' Images folder.
                                            If File.Exists(Cheminorg & "\" & valeur) Then
                                                Me.Controls.Item(r).BackgroundImage = System.Drawing.Image.FromFile(Cheminorg & "\" & valeur)
                                                Me.Controls.Item(r).BackgroundImageLayout = ImageLayout.Stretch
                                            End If
                                        ' The keys from here down are only stored: NbSet fills
                                        ' CboNbSet, the keypad keys feed ConstruitClavier, and the
                                        ' image names feed the keypad and LiberFree.
                                        Case "NBVALSET"
                                            NbSet = valeur
                                        Case "FONTSCOREPNLS"
                                            FonColPnls = valeur
                                        Case "BACKCOLORPNLS"
                                            BckColPnls = valeur
                                        Case "LOCATIONCLAVIER"
                                            LocPnlClavier = valeur
                                        Case "SIZECLAVIER"
                                            SizPnlClavier = valeur
                                        ' Each ListeImages index is the number of the keypad key
                                        ' that shows the image, and PictNo_Click dispatches on
                                        ' that same number (8 free ball, 9 foul, 15 validate, 18
                                        ' abandon); index 19 is the other image for key 8, used by
                                        ' LiberFree(True).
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
                                        Case "IMAGENOFREE"
                                            ListeImages(8) = valeur
                                        Case "IMAGEFAUTE"
                                            ListeImages(9) = valeur
                                        Case "IMAGESLACH"
                                            ListeImages(10) = valeur
                                        Case "IMAGECLEAR"
                                            ListeImages(11) = valeur
                                        Case "IMAGEETOI"
                                            ListeImages(12) = valeur
                                        Case "IMAGEMOIN"
                                            ListeImages(13) = valeur
                                        Case "IMAGEPLUS"
                                            ListeImages(14) = valeur
                                        Case "IMAGEVALID2"
                                            ListeImages(15) = valeur
                                        Case "IMAGEABAND"
                                            ListeImages(18) = valeur
                                        Case "IMAGEFREE"
                                            ListeImages(19) = valeur
                                    End Select
                                End If
                            End If
                        End If
                    End If
                Loop Until s Is Nothing
            End Using
        Catch ex As Exception
            MessageBox.Show("Erreur Dans le fichier 'Snooker.ini' !", "Configuration", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Adds a control named after an ini section when no top-level control has that name, so the
    ''' section's keys have a target. The PNL, LBL, IMG and PIC prefixes are matched without regard
    ''' to case; any other prefix creates nothing, and names starting with "ME" return at once.
    ''' </summary>
    Private Sub Testobjet(Objettst As String)
        Dim ctrl2 As Control
        Dim ctrlexit As Boolean = False
        Dim Prefixe = Mid(Objettst, 1, 2)
        If Prefixe = "ME" Then Exit Sub
        For Each ctrl2 In Me.Controls
            If ctrl2.Name = Objettst Then
                ctrlexit = True
                Exit Sub
            End If
        Next
        If Not ctrlexit Then
            Prefixe = Mid(Objettst, 1, 3).ToUpper
            Select Case Prefixe
                Case "PNL"
                    Dim pnlObj As Control = New Panel()
                    pnlObj.Name = Objettst
                    Me.Controls.Add(pnlObj)
                Case "LBL"
                    Dim lblObj As Control = New Label()
                    lblObj.Name = Objettst
                    Me.Controls.Add(lblObj)
                Case "IMG"
                    Dim picObj As Control = New PictureBox()
                    picObj.Name = Objettst
                    Me.Controls.Add(picObj)
                Case "PIC"
                    Dim ImgObj As Control = New PictureBox()
                    ImgObj.Name = Objettst
                    Me.Controls.Add(ImgObj)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Resets the scoreboard for a new match; it is called at load, from ImgInit and when the trial
    ''' ends in EvolScore.
    ''' </summary>
    Private Sub Init()
        Me.CenterToScreen()
        ' Reading the ini again restores the configured label texts before they are saved below.
        Read_pool()
        ' These saved texts are what ClearFrame puts back.
        MemotxtNom1 = LblNom1.Text
        MemotxtNom2 = LblNom2.Text
        MemotxtScore = LblScore1.Text
        MemotxtBest = LblBestSer1.Text
        MemotxtSet = LblNbSet1.Text
        MemotxtEcar = Lblecar1.Text
        MemotxtEncour = LblEncour.Text
        InitCbo()
        Tablocolorbille(0) = "MultiColor.png"
        Tablocolorbille(1) = "rouge.png"
        Tablocolorbille(2) = "jaune.png"
        Tablocolorbille(3) = "vert.png"
        Tablocolorbille(4) = "marron.png"
        Tablocolorbille(5) = "bleu.png"
        Tablocolorbille(6) = "rose.png"
        Tablocolorbille(7) = "noir.png"
        ' The ball strip is built only after Tablocolorbille is filled, because each of its
        ' pictures uses these names.
        ConstruitPnlBille()
        ' The timer is set to one second but left stopped; ToucheSlash starts it.
        Timer5.Interval = 1000
        Timer5.Enabled = True
        Timer5.Stop()
        LblFinPartie.Visible = False
        jouEncour = 1
        Billeajouer = 1
        ValRest = 147
        MemoMax = 0
        LblRest.Text = Labelrest & " 147"
        MemoTouche = 0
        TabloEntrees = 0
        Trigger5 = 0
        Cumulbillecolor = 0
        Phasefinale = False
        Indexcolor = 1
        FinPartie = False
        Markfaute = False
        FlagFree = 0
        FlagActfree = False
        Affbill(1)
        PositBille()
    End Sub

    ''' <summary>
    ''' Keys: Enter validates the pending value, Esc clears the frame, '*' switches player, '+' and
    ''' '-' change the score by one, '.' and '9' record a foul, '/' goes to ToucheSlash, '0'
    ''' abandons, '1' to '7' are ball values, and '8' claims a free ball. The other codes listed do
    ''' nothing. No key does anything while the end label is visible.
    ''' </summary>
    Private Sub Board_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        If LblFinPartie.Visible Then Exit Sub
        Select Case Asc(e.KeyChar)
            Case 8
            Case 13
                ' "?" is shown after a foul and "0" after ClearFrame, so Enter does nothing until
                ' a value has been entered.
                If LblEncour.Text = "?" Or LblEncour.Text = "0" Then Exit Sub
                EvolScore()
            Case 27
                ClearFrame()
            Case 32
            Case 42
                InverseJoueur()
            Case 43
                PlusUn()
            Case 45
                MoinsUn()
            Case 46
                GereFaute()
            Case 47
                ToucheSlash()
            Case 48
                Abandon()
            Case 49
                RecupValeur(1)
            Case 50
                RecupValeur(2)
            Case 51
                RecupValeur(3)
            Case 52
                RecupValeur(4)
            Case 53
                RecupValeur(5)
            Case 54
                RecupValeur(6)
            Case 55
                RecupValeur(7)
            Case 56
                GereFree()
            Case 57
                GereFaute()
            Case 28, 29, 30, 31, 33, 34, 35, 36, 37, 38, 39, 40, 41, 44
        End Select
    End Sub

    ''' <summary>
    ''' Only stores the value; the score changes when EvolScore runs.
    ''' </summary>
    Private Sub RecupValeur(Valeur As Integer)
        If TestValid(Valeur) Then
            MemoTouche = Valeur
            LblEncour.Text = Valeur.ToString
        End If
    End Sub

    ''' <summary>
    ''' Decides whether a value may be entered now: 0 is refused, nothing is accepted once the match
    ''' is over, and after a foul the value must be at least 4. The colours-phase test comes next.
    ''' When no free ball is claimed, a red (1) is refused while a colour is due and 2 to 7 are
    ''' refused while a red is due; for example Billeajouer = 1 with value 5 returns False. Values
    ''' from 8 up pass this last check.
    ''' </summary>
    Private Function TestValid(Valeur As Integer) As Boolean
        Dim BooTst As Boolean = False
        If Valeur = 0 Then
            Exit Function
        End If
        '       Si Fin Partie on n'en sort plus !
        If FinPartie Then
            BooTst = False : Exit Function
        End If
        '       Si Faute : On interdit les valeurs inférieures à 4 !
        If Markfaute And Valeur < 4 Then
            BooTst = False : Exit Function
        End If
        '       Si Phase finale : On interdit autre chose que bille ajoutée ou billes de couleur
        If Phasefinale And Not Markfaute And Valeur < 9 And Indexcolor = Valeur = False Then
            BooTst = False : Exit Function
        Else
            BooTst = True
        End If
        '       Si pas de Free : On interdit les billes qui ne sont pas à jouer
        If FlagFree = 0 Then
            If Valeur = 1 And Billeajouer = 2 Then
                BooTst = False : Exit Function
            End If
            If Valeur > 1 And Valeur < 8 And Billeajouer = 1 Then
                BooTst = False : Exit Function
            End If
            BooTst = True
        End If
        Return BooTst
    End Function

    ''' <summary>
    ''' Each key's Name is its number from ConstruitClavier. Command keys also go through TestValid,
    ''' so a refusal there blocks them as it blocks ball keys.
    ''' </summary>
    Private Sub PictNo_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim btnpict As PictureBox = CType(sender, PictureBox)
        Dim Valtouche As Integer = CInt(btnpict.Name)
        If TestValid(Valtouche) = False Then Exit Sub
        If Valtouche < 8 Then
            MemoTouche = Valtouche
            LblEncour.Text = Valtouche.ToString
        Else
            Select Case btnpict.Name
                Case "8"
                    GereFree()
                Case "9"
                    GereFaute()
                Case "10"
                    ToucheSlash()
                Case "11"
                    ClearFrame()
                Case "12"
                    InverseJoueur()
                Case "13"
                    MoinsUn()
                Case "14"
                    PlusUn()
                Case "15"
                    If LblEncour.Text = "?" Or LblEncour.Text = "0" Then Exit Sub
                    EvolScore()
                Case "18"
                    Abandon()
                Case Else
            End Select
        End If
    End Sub

    ''' <summary>
    ''' A score never goes below 0 here; like PlusUn, it leaves the break and the points remaining
    ''' alone.
    ''' </summary>
    Private Sub MoinsUn()
        If jouEncour = 1 Then
            If CInt(LblScore1.Text) > 0 Then
                LblScore1.Text = (CInt(LblScore1.Text) - 1).ToString
            End If
            Exit Sub
        Else
            If CInt(LblScore2.Text) > 0 Then
                LblScore2.Text = (CInt(LblScore2.Text) - 1).ToString
            End If
        End If
    End Sub

    Private Sub PlusUn()
        If jouEncour = 1 Then
            LblScore1.Text = (CInt(LblScore1.Text) + 1).ToString
        Else
            LblScore2.Text = (CInt(LblScore2.Text) + 1).ToString
        End If
    End Sub

    ''' <summary>
    ''' Adds the pending value to the player at the table. For a foul, GereFaute has already
    ''' switched the player, so the points go to the opponent and the break and points remaining
    ''' stay unchanged. Otherwise the break grows, the best break may rise, ValRest is recomputed
    ''' and the ball due alternates. Example: with 0 pairs done, red 1 gives ValRest 146, and black
    ''' 7 then gives 147 - 8 = 139.
    ''' </summary>
    Private Sub EvolScore()
        If jouEncour = 1 Then
            LblScore1.Text = (CInt(LblScore1.Text) + MemoTouche).ToString
        Else
            LblScore2.Text = (CInt(LblScore2.Text) + MemoTouche).ToString
        End If
        If Not Markfaute Then
            MemoMax += MemoTouche
            If jouEncour = 1 Then
                If CInt(LblBestSer1.Text) < MemoMax Then
                    LblBestSer1.Text = MemoMax.ToString
                End If
            Else
                If CInt(LblBestSer2.Text) < MemoMax Then
                    LblBestSer2.Text = MemoMax.ToString
                End If
            End If
            ' This runs before Billeajouer is toggled below, so CalculReste still sees the ball
            ' that was just potted as the ball due. In the colours phase the potted colour is
            ' taken in first.
            If Phasefinale Then Cumulbillecolor += MemoTouche
            CalculReste()
            LblEncour.Text = MemotxtEncour
            ' After 15 pairs ValRest is 147 - 120 = 27, which starts the colours phase: each pot
            ' moves Indexcolor on, and yellow 2 makes ValRest 25 until black brings it to 0.
            If ValRest <= 27 Then
                Phasefinale = True
                Billeajouer = 2
                Indexcolor += 1
                Affbill(Indexcolor)
            Else
                If Billeajouer = 1 Then
                    Billeajouer = 2
                Else
                    Billeajouer = 1
                End If
                If Billeajouer = 1 Then
                    Affbill(1)
                Else
                    Affbill(0)
                End If
            End If
            LiberFree(False)
            FlagActfree = False
        End If
        ' Clearing the value means Enter adds nothing more until a new value is entered.
        MemoTouche = 0
        '       On gère l'écart
        Dim Valscore1 As Integer = CInt(LblScore1.Text)
        Dim Valscore2 As Integer = CInt(LblScore2.Text)
        Lblecar1.Text = ""
        Lblecar2.Text = ""
        If Valscore1 > Valscore2 Then
            Lblecar1.Text = (Valscore1 - Valscore2).ToString
        End If
        If Valscore2 > Valscore1 Then
            Lblecar2.Text = (Valscore2 - Valscore1).ToString
        End If
        ' A claimed free ball is used up by this shot, so the colour and the key 8 image go back
        ' to normal.
        If FlagFree > 0 Then
            Explode(MemoColEncourt, ",")
            LblEncour.BackColor = Color.FromArgb(CInt(TabData(0)), CInt(TabData(1)), CInt(TabData(2)))
            LiberFree(False)
            FlagActfree = False
        End If
        ' This runs after the non-foul block, so a foul never changes the break or ValRest;
        ' outside the colours phase a red is due again, and a free ball can now be claimed.
        If Markfaute Then
            LblEncour.Text = MemotxtEncour
            Explode(MemoColEncourt, ",")
            LblEncour.BackColor = Color.FromArgb(CInt(TabData(0)), CInt(TabData(1)), CInt(TabData(2)))
            If Not Phasefinale Then
                Billeajouer = 1
                Affbill(1)
            End If
            Markfaute = False
            FlagActfree = True
        End If

        ' Calls Init, so the whole match restarts, not just the frame.
        If Not AppliEnr And ValRest < 100 Then
            MessageBox.Show("Fin de l'essai !", "DEMONSTRATION SNOOKER")
            Init()
        End If
        FlagFree = 0
        ' ValRest reaches 0 only when the black has been potted in the colours phase.
        If ValRest = 0 Then GestFrames()
    End Sub

    ''' <summary>
    ''' InverseJoueur runs first and sets a red as due outside the colours phase; Billeajouer = 2 is
    ''' set afterwards so that it holds. "?" blocks Enter until TestValid accepts a value of 4 or
    ''' more, and key 8 shows the free-ball image.
    ''' </summary>
    Private Sub GereFaute()
        Markfaute = True
        InverseJoueur()
        Billeajouer = 2
        LblEncour.Text = "?"
        Explode(ColRoug, ",")
        LblEncour.BackColor = Color.FromArgb(CInt(TabData(0)), CInt(TabData(1)), CInt(TabData(2)))
        LiberFree(True)
    End Sub

    ''' <summary>
    ''' Accepted only after a foul has been scored; the green background shows the claim until
    ''' EvolScore clears it.
    ''' </summary>
    Private Sub GereFree()
        If Not FlagActfree Then
            Exit Sub
        Else
            If FlagFree = 0 Then
                FlagFree = 1
            End If
            Explode(ColVert, ",")
            LblEncour.BackColor = Color.FromArgb(CInt(TabData(0)), CInt(TabData(1)), CInt(TabData(2)))
        End If
    End Sub

    ''' <summary>
    ''' True shows ListeImages(19) and False shows ListeImages(8) on the keypad control named "8";
    ''' every control in PnlClavier is a PictureBox, as ConstruitClavier adds them.
    ''' </summary>
    Private Sub LiberFree(Tipfree As Boolean)
        Dim ImageFree As String = PathImage & ListeImages(8)
        If Tipfree Then ImageFree = PathImage & ListeImages(19)
        For Each ctrl As PictureBox In PnlClavier.Controls
            If ctrl.Name = "8" Then
                ctrl.BackgroundImage = System.Drawing.Image.FromFile(ImageFree)
            End If
        Next
    End Sub

    ''' <summary>
    ''' When the image file is missing, the previous picture stays.
    ''' </summary>
    Private Sub Affbill(index As Integer)
        If File.Exists(PathImage & Tablocolorbille(index)) Then
            ImgBille.BackgroundImage = System.Drawing.Image.FromFile(PathImage & Tablocolorbille(index))
        End If
    End Sub

    ''' <summary>
    ''' Gives the frame to jouEncour, the player at the table when this is called, unless the frames
    ''' already won add up to LblTotSet. Example: LblTotSet 3 with 1–1 and player 1 winning makes 2
    ''' + 1 = 3, which shows the end-of-match text and sets FinPartie; otherwise the end-of-frame
    ''' text shows only when ValRest is 0.
    ''' </summary>
    Private Sub GestFrames()
        Dim Set1 As Integer = CInt(LblNbSet1.Text)
        Dim Set2 As Integer = CInt(LblNbSet2.Text)
        Dim NbSets As Integer = CInt(LblTotSet.Text)
        If Set1 + Set2 < NbSets Then
            If jouEncour = 1 Then
                LblNbSet1.Text = (Set1 + 1).ToString
            Else
                LblNbSet2.Text = (Set2 + 1).ToString
            End If
        End If
        '       Gestion fin
        If CInt(LblNbSet1.Text) + CInt(LblNbSet2.Text) = NbSets Then
            AffLblFin(MemotxtFin)
            FinPartie = True
        ElseIf ValRest = 0 Then
            AffLblFin(MemotxtFrm)
        End If
    End Sub

    ''' <summary>
    ''' Board_KeyPress ignores every key while this label is visible.
    ''' </summary>
    Private Sub AffLblFin(messtr As String)
        LblFinPartie.Visible = True
        LblFinPartie.Text = messtr
        LblFinPartie.BringToFront()
    End Sub

    ''' <summary>
    ''' Gives ValRest as 147 minus the points already used up. A red not yet followed by its colour
    ''' counts 1, and each completed pair counts 8 whatever colour was taken. Example: TabloEntrees
    ''' 3 with red 1 gives 24 + 1 = 25, so ValRest is 122; colour 5 next gives 24 + 8 = 32 and
    ''' TabloEntrees 4, so ValRest is 115. In the colours phase the count is 120 plus
    ''' Cumulbillecolor.
    ''' </summary>
    Private Sub CalculReste()
        Dim PointsJoues = TabloEntrees * 8
        If Phasefinale = False Then
            If Billeajouer = 1 And MemoTouche = 1 Then
                PointsJoues += 1
            Else
                PointsJoues += 8
                TabloEntrees += 1
                If Not Markfaute Then Affbill(0)
            End If
        Else
            PointsJoues += Cumulbillecolor
        End If
        ValRest = 147 - PointsJoues
        LblRest.Text = Labelrest & ValRest
    End Sub

    ''' <summary>
    ''' Resets only the current frame's scores and counters; frames won, names and the player at the
    ''' table stay as they are, and LblEncour "0" blocks Enter.
    ''' </summary>
    Private Sub ClearFrame()
        '       RAZ frame décalrée ou autre cas
        LblScore1.Text = MemotxtScore
        LblScore2.Text = MemotxtScore
        Lblecar1.Text = MemotxtEcar
        Lblecar2.Text = MemotxtEcar
        LblBestSer1.Text = MemotxtBest
        LblBestSer2.Text = MemotxtBest
        TabloEntrees = 0
        Billeajouer = 1
        ValRest = 147
        MemoMax = 0
        LblRest.Text = Labelrest & " 147"
        LblEncour.Text = "0"
        LblFinPartie.Visible = False
        Cumulbillecolor = 0
        Phasefinale = False
        Markfaute = False
        FlagActfree = False
        Indexcolor = 1
        FlagFree = 0
        CptInact = 0
        Affbill(Indexcolor)
    End Sub

    ''' <summary>
    ''' The combo items were added in the same sorted order as TabloNom, so the index picks the
    ''' matching name, photo and flag.
    ''' </summary>
    Private Sub CboNomJ1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboNomJ1.SelectedIndexChanged
        Dim idxj1 As Integer = CboNomJ1.SelectedIndex
        AffPicts(idxj1, 1)
        LblNom1.Text = TabloNom(idxj1)
    End Sub

    Private Sub CboNomJ2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboNomJ2.SelectedIndexChanged
        Dim idxj2 As Integer = CboNomJ2.SelectedIndex
        AffPicts(idxj2, 2)
        LblNom2.Text = TabloNom(idxj2)
    End Sub

    ''' <summary>
    ''' LblTotSet is the frame total that GestFrames checks.
    ''' </summary>
    Private Sub CboNbSet_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboNbSet.SelectedIndexChanged
        NombreSet = CInt(CboNbSet.SelectedItem)
        LblTotSet.Text = NombreSet.ToString
    End Sub

    Private Sub InverseJoueur()
        If jouEncour = 1 Then
            jouEncour = 2
        Else
            jouEncour = 1
        End If
        ' A change of turn ends the break and, outside the colours phase, puts a red back as the
        ' ball due.
        MemoMax = 0
        If Not Phasefinale Then
            Indexcolor = 1
            Billeajouer = 1
        End If
        ' Outside the colours phase Indexcolor is now 1, so the red image is shown; PositBille
        ' moves the turn marker and key 8 goes back to its normal image.
        Affbill(Indexcolor)
        PositBille()
        LiberFree(False)
    End Sub

    ''' <summary>
    ''' ImgBlanc marks player 1 and ImgJaune marks player 2; only one of them is visible at a time.
    ''' </summary>
    Private Sub PositBille()
        If jouEncour = 1 Then
            ImgBlanc.Visible = True
            ImgJaune.Visible = False
        Else
            ImgBlanc.Visible = False
            ImgJaune.Visible = True
        End If
    End Sub

    Private Sub ImgClav_Click(sender As Object, e As EventArgs) Handles ImgClav.Click
        ' Flips the visibility of the keypad and of the ball strip.
        PnlClavier.Visible = Not PnlClavier.Visible
        PnlBilles.Visible = Not PnlBilles.Visible
    End Sub

    Private Sub InitCbo()
        '       Ramène les combobox devant les panels
        PnlParam.Controls.Add(CboNbSet)
        PnlParam.Controls.Add(CboNomJ1)
        PnlParam.Controls.Add(CboNomJ2)
        PnlParam.Controls.Add(CboTemps)
        '       Remplissage CboNbset
        CboNbSet.Items.Clear()
        ' NBVALSET is a comma list; a value such as 3,5,7 gives three items, and the first one is
        ' selected.
        Explode(NbSet, ",")
        For i = 0 To TabData.Count - 1
            CboNbSet.Items.Add(TabData(i))
        Next i
        CboNbSet.SelectedIndex = 0
        NombreSet = CInt(CboNbSet.SelectedItem)
        '       Remplissage Combos des joueurs
        ChargeCboJoueurs(PathJoueur, "Personne")
    End Sub

    ''' <summary>
    ''' Each line of the player list is "name*photo*flag", split on '*' in Explode. Sorting the list
    ''' box first keeps the arrays and both combos in the same order. Each array gets one slot more
    ''' than there are players, and the entry whose upper-case name matches ImaJ is then selected.
    ''' If reading fails, a message is shown and the combos keep their earlier contents.
    ''' </summary>
    Private Sub ChargeCboJoueurs(PathJ As String, ImaJ As String)
        LstNomTri.Items.Clear()
        Try
            Dim objReader As StreamReader = My.Computer.FileSystem.OpenTextFileReader(PathLst)     ' Pb avec les accents
            Dim line As String
            Do
                line = objReader.ReadLine()
                If Not line = "" Then
                    LstNomTri.Items.Add(line)
                End If
            Loop Until line Is Nothing
            objReader.Close()
        Catch ex As Exception
            MessageBox.Show(PathLst & " Introuvable !")
            Exit Sub
        End Try
        LstNomTri.Sorted = True
        Dim i As Integer = 0
        Dim NbJoueurs As Integer = LstNomTri.Items.Count
        Erase TabloPhoto
        ReDim TabloPhoto(NbJoueurs)
        Erase TabloFlag
        ReDim TabloFlag(NbJoueurs)
        Erase TabloNom
        ReDim TabloNom(NbJoueurs)
        CboNomJ1.Items.Clear()
        CboNomJ2.Items.Clear()
        For Each txtstr As String In LstNomTri.Items
            Explode(txtstr, "*")
            ' Remplissage tablo Noms et Photos et Flag
            TabloNom(i) = TabData(0)
            TabloPhoto(i) = TabData(1)
            TabloFlag(i) = TabData(2)
            CboNomJ1.Items.Add(UCase(TabData(0)))
            CboNomJ2.Items.Add(UCase(TabData(0)))
            i += 1
        Next
        ' On positionne sur "Personne"
        CboNomJ1.SelectedIndex = CboNomJ1.Items.IndexOf(UCase(ImaJ))
        CboNomJ2.SelectedIndex = CboNomJ1.Items.IndexOf(UCase(ImaJ))
        AffPicts(CboNomJ1.SelectedIndex, 1)
        AffPicts(CboNomJ1.SelectedIndex, 2)
    End Sub

    ''' <summary>
    ''' Photos come from the Joueurs folder and flags from the Pays folder; a missing flag leaves
    ''' the previous flag in place.
    ''' </summary>
    Private Sub AffPicts(IndexPict As Integer, NoJou As Integer)
        If NoJou = 1 Then
            If File.Exists(PathJoueur & "\" & TabloPhoto(IndexPict)) Then
                PictJou1.BackgroundImage = System.Drawing.Image.FromFile(PathJoueur & "\" & TabloPhoto(IndexPict))
            ElseIf UCase(TabloNom(IndexPict)) <> "PERSONNE" Then
                ' A missing photo reloads the list and selects "Personne" again; a missing photo
                ' for "Personne" itself leaves the picture as it is.
                ChargeCboJoueurs(PathJoueur, "Personne")
            End If
            PictJou1.BackgroundImageLayout = ImageLayout.Stretch
            If File.Exists(PathPays & TabloFlag(IndexPict)) Then
                PictFlag1.BackgroundImage = System.Drawing.Image.FromFile(PathPays & TabloFlag(IndexPict))
                PictFlag1.BackgroundImageLayout = ImageLayout.Stretch
            End If
        Else
            If File.Exists(PathJoueur & "\" & TabloPhoto(IndexPict)) Then
                PictJou2.BackgroundImage = System.Drawing.Image.FromFile(PathJoueur & "\" & TabloPhoto(IndexPict))
            ElseIf UCase(TabloNom(IndexPict)) <> "PERSONNE" Then
                ChargeCboJoueurs(PathJoueur, "Personne")
            End If
            PictJou2.BackgroundImageLayout = ImageLayout.Stretch
            If File.Exists(PathPays & TabloFlag(IndexPict)) Then
                PictFlag2.BackgroundImage = System.Drawing.Image.FromFile(PathPays & TabloFlag(IndexPict))
                PictFlag2.BackgroundImageLayout = ImageLayout.Stretch
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds seven ball pictures named 1 to 7, each named after its point value as the keypad ball
    ''' keys are, and clicking one goes through RecupValeur. They are spaced one key width apart and
    ''' shifted by half the spare width, so they line up under the keypad columns. Example: a
    ''' 936-pixel keypad gives a strip CInt(932 / 9) * 7 = 104 * 7 = 728 wide.
    ''' </summary>
    Private Sub ConstruitPnlBille()
        Dim Cptimg As Integer
        ' This depends on the keypad size, so it must run after ConstruitClavier. Example: a
        ' 936-pixel keypad gives LargeurTouche = 936 / 9 - 4 = 100.
        LargeurTouche = CInt(PnlClavier.Width / PnlClavier.ColumnCount) - 4
        PnlBilles.Height = ImgBille.Height
        PnlBilles.Width = CInt((PnlClavier.Width - 4) / PnlClavier.ColumnCount) * 7
        Dim hh As Integer = ImgBille.Height
        Dim ww As Integer = ImgBille.Width
        Dim Dispo As Integer = PnlBilles.Width - (PnlClavier.ColumnCount - 2) * ImgBille.Width
        Posb = CInt((Dispo / (PnlClavier.ColumnCount - 2)) / 2) - 2
        ' Clearing first keeps a repeated Init from stacking a second set of pictures.
        PnlBilles.Controls.Clear()
        For Cptimg = 1 To 7
            Dim mapic As Control = New PictureBox()
            With mapic
                .Size = New Size(ww, hh)
                .Name = Cptimg.ToString
                .Visible = True
                .Location = New Point(Posb + (Cptimg - 1) * (LargeurTouche + 1), 1)
                If File.Exists(PathImage & Tablocolorbille(Cptimg)) Then
                    .BackgroundImage = System.Drawing.Image.FromFile(PathImage & Tablocolorbille(Cptimg))
                    .BackgroundImageLayout = ImageLayout.Stretch
                End If
            End With
            PnlBilles.Controls.Add(mapic)
            AddHandler mapic.Click, AddressOf PictBi_Click
        Next Cptimg
        Me.Controls.Add(PnlBilles)
    End Sub

    Private Sub PictBi_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        RecupValeur(CInt(CType(sender, PictureBox).Name))
    End Sub

    ''' <summary>
    ''' Lays out a 9 by 2 grid of square keys numbered 1 to 18 row by row. Only the first number of
    ''' SIZECLAVIER is used: 900 gives ww 100 and a 936 by 208 panel. Key 15 spans two columns and
    ''' key 16 is not created, so keys 17 and 18 keep the last two cells; key n shows
    ''' ListeImages(n).
    ''' </summary>
    Private Sub ConstruitClavier()
        Dim NbreColonnes As Integer = 9
        Dim NbreLignes As Integer = 2
        Dim CptImage As Integer = 0
        Explode(SizPnlClavier, ",")
        Dim ww As Integer = CInt(CInt(TabData(0)) / NbreColonnes)
        Dim hh As Integer = ww
        With PnlClavier
            .ColumnCount = NbreColonnes
            .RowCount = NbreLignes
            .Width = (ww + 4) * NbreColonnes
            .Height = (hh + 4) * NbreLignes
            .Margin = New Padding(0, 0, 0, 0)
        End With
        For Cpt1 As Integer = 0 To (PnlClavier.RowCount - 1)
            For Cpt2 As Integer = 0 To (PnlClavier.ColumnCount - 1)
                CptImage += 1
                If CptImage <> 16 Then
                    ImaApp(CptImage) = New PictureBox
                    With ImaApp(CptImage)
                        If CptImage = 15 Then
                            PnlClavier.SetColumnSpan(ImaApp(CptImage), 2)
                            .Size = New Size(ww * 2 + 1, hh - 4)
                        Else
                            .Size = New Size(ww - 4, hh - 4)
                        End If
                        .Location = New Point(5, 5)
                        .Name = CptImage.ToString
                        If File.Exists(PathImage & ListeImages(CptImage)) Then
                            .BackgroundImage = System.Drawing.Image.FromFile(PathImage & ListeImages(CptImage))
                            .BackgroundImageLayout = ImageLayout.Stretch
                        End If
                        PnlClavier.Controls.Add(ImaApp(CptImage), Cpt2, Cpt1)
                        AddHandler ImaApp(CptImage).Click, AddressOf PictNo_Click
                    End With
                End If
            Next Cpt2
        Next Cpt1
        Me.Controls.Add(PnlClavier)
        PnlClavier.Visible = True
        Explode(LocPnlClavier, ",")
        PnlClavier.Location = New Point(CInt(TabData(0)), CInt(TabData(1)))
    End Sub

    ''' <summary>
    ''' Splits on the exact separator, so "255,0,0" gives {"255","0","0"} in TabData. The next call
    ''' replaces TabData, so it must be read before Explode is called again.
    ''' </summary>
    Private Sub Explode(chaine As String, sep As String)
        TabData = Split(chaine, sep, , CompareMethod.Binary)
    End Sub

    ''' <summary>
    ''' GestFrames runs before the player switch, so the frame goes to whoever is at the table when
    ''' the key is pressed. ClearFrame hides the end label, so the label is shown again after it.
    ''' </summary>
    Private Sub Abandon()
        GestFrames()

        InverseJoueur()

        If Not FinPartie Then
            ClearFrame()
            LblFinPartie.Text = MemotxtFrm
        Else
            LblFinPartie.Text = MemotxtFin
        End If
        LblFinPartie.Visible = True
        LblFinPartie.BringToFront()
    End Sub

    Private Sub ImgInit_Click(sender As Object, e As EventArgs) Handles ImgInit.Click
        Init()
    End Sub

    Private Sub ImgQuit_Click(sender As Object, e As EventArgs) Handles ImgQuit.Click
        End
    End Sub

    Private Sub ImgRaz_Click(sender As Object, e As EventArgs) Handles ImgRaz.Click
        ClearFrame()
    End Sub

    ''' <summary>
    ''' When the panel is hidden, focus goes back to the form so keystrokes reach its KeyPress
    ''' handler.
    ''' </summary>
    Private Sub ImgParam_Click(sender As Object, e As EventArgs) Handles ImgParam.Click
        PnlParam.Visible = Not PnlParam.Visible
        If Not PnlParam.Visible Then Me.Focus()
    End Sub

    ''' <summary>
    ''' The first press starts the one-second timer; later presses only increase the count.
    ''' </summary>
    Private Sub ToucheSlash()
        If Trigger5 = 0 Then
            Timer5.Start()
        End If
        Trigger5 += 1
    End Sub

    ''' <summary>
    ''' With two or more presses counted by the time of a tick, everything resets on that tick; a
    ''' single press resets on the third tick. Example: one press followed by ticks 1, 2 and 3
    ''' reaches CptInact = 3 and stops the timer.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        CptInact += 1
        If Trigger5 >= 2 Then
            Trigger5 = 0
            CptInact = 0
            Timer5.Stop()
        Else
            If CptInact = 3 Then
                Trigger5 = 0
                CptInact = 0
                Timer5.Stop()
            End If
        End If
    End Sub
End Class
