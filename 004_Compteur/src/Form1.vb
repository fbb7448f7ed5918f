' Runs a full-screen score board for up to four players. On load it runs the Secur checks, reads a
' section/key ini file and then builds the board from those settings: column and row headers plus
' a 4 × 9 grid of score cells. Clicking a cell in the current player's row counts up or down
' toward the target held in that player's NbrPoint control and shows "X" when the target is
' reached. In trial mode the board resets after a set number of clicks. Layout numbers from
' CreeTablo feed every later positioning routine, so Read_pool must run first. TabData is one
' shared buffer that each Explode call overwrites.
Imports System.IO
Imports System.Diagnostics
Imports System.Windows.Forms
Imports Microsoft.Win32

Public Class Form1
    ''' <summary>
    ''' Full path of the on-screen keyboard started by Keyb; KeyClosing finds it by the process name
    ''' "osk", not by this path.
    ''' </summary>
    Private ReadOnly osk As String = "C:\Windows\System32\osk.exe"       ' clavier visuel
    ''' <summary>
    ''' Set True only on the Form1_Load branch that then checks MonCode; while it is False,
    ''' labelList_MouseAct counts clicks and resets the board after the trial limit.
    ''' </summary>
    Private AppliEnr As Boolean 'si placé sur usb (ExeFromRemovable)
    ''' <summary>
    ''' Clicks counted in trial mode; Init and the trial-limit reset both set it back to 0.
    ''' </summary>
    Private NbClik As Integer

    'DECLARATION ET PARAMETRAGES

    Private TabData() As String       'tableau de données
    Private Cheminorg As String         'chemin origine drive et fichier
    Private PathImage As String           'chemin des images
    Private TxtFile As String             'chemin du fichier
    Private CheminImage As String
    Private MemoClav As Boolean

    'AFFICHAGE
    Private LocAff As String     'position matrice
    Private TailleAff As String
    ''' <summary>
    ''' Decimal factors kept as text (SIZETETE, SIZETETEL) and converted with CDec in CreeTablo;
    ''' they scale the header-row height and the row-header width.
    ''' </summary>
    Private CoeffTete As String
    Private CoeffTeteL As String
    ''' <summary>
    ''' The six color strings hold "r,g,b" text and are parsed into the integer fields below by
    ''' CreeTablo.
    ''' </summary>
    Private BckColorTete As String    'couleur entete Gain
    ''' <summary>
    ''' Offsets computed in Entetes from the cell and header sizes, used to shift the row and column
    ''' headers.
    ''' </summary>
    Private Tc As Integer   'Increment/décrément création panels
    Private Tl As Integer
    Private ForColorTete As String
    Private BckColorTLig As String     'couleur entete lignes
    Private ForColorTLig As String
    Private BckColorCell As String     'couleur cellules
    Private ForColorCell As String
    ''' <summary>
    ''' Font strings in the form "name,size,GRAS|NORMAL" for the player headers (J), the column
    ''' headers (P) and the cells (C).
    ''' </summary>
    Private FontJ As String
    Private FontP As String
    Private FontC As String
    ''' <summary>
    ''' Used only to divide the panel height: one header row plus four player rows, so each row gets
    ''' a fifth of it.
    ''' </summary>
    Private Const NbLignes = 5         'définit le nombre de cases horizontales (variable)
    ''' <summary>
    ''' Splits the panel width into one row-header column and nine score columns; also reused as the
    ''' 10-pixel width of the selector bars.
    ''' </summary>
    Private Const NbColonnes = 10           'définit le nombre de cases verticales (variable)

    ''' <summary>
    ''' Receives the player names at indices 1 to 4 in Entetes; sized in Form1_Load before Init
    ''' runs.
    ''' </summary>
    Private MemoLblJoueur() As String
    ''' <summary>
    ''' Set True only when the BORDERSTYLE value is exactly "Y".
    ''' </summary>
    Private BordCell As Boolean
    ''' <summary>
    ''' Current player, 1 to 4: the only row whose cells accept clicks and the row the LblSel bars
    ''' frame.
    ''' </summary>
    Private JouEncours As Integer
    ''' <summary>
    ''' Becomes True on the first accepted cell click, which locks the NbrPoint controls until the
    ''' board is reset.
    ''' </summary>
    Private PartieCommencee As Boolean
    ''' <summary>
    ''' Name of the last cell raised by a left click; together with MemoJoueur it refuses the same
    ''' cell twice in a row, and emptying it allows that cell again.
    ''' </summary>
    Private DerPoint As String
    Private MemoJoueur As Integer
    ''' <summary>
    ''' Count of quick "/" presses, from 0 to 2.
    ''' </summary>
    Private Trigger5 As Integer        'action bouton ON/OFF

    ''' <summary>
    ''' Number (1 to 4) of the player whose name is being edited through TxtBoxNom; 0 when no name
    ''' is being edited.
    ''' </summary>
    Private LabelMod As Integer      'stock l'index de labels modifiés manuellement


    'Couleurs 1 à 3
    Private Locx As Integer
    ''' <summary>
    ''' Locx/locy give the grid's top-left corner, TailleCelx/TailleCely the size of one cell,
    ''' Tailletet the header-row height and TailletetL the row-header width.
    ''' </summary>
    Private locy As Integer
    Private Sixx As Integer
    Private Sixy As Integer
    Private TailleCelx As Integer
    Private TailleCely As Integer
    Private Tailletet As Integer
    Private TailletetL As Integer
    ''' <summary>
    ''' RGB parts parsed from the color strings: T for the ini keys ending in 0, P for those ending
    ''' in 1, C for those ending in 2.
    ''' </summary>
    Private BckColT1 As Integer
    Private BckColT2 As Integer
    Private BckColT3 As Integer
    Private ForColT1 As Integer
    Private ForColT2 As Integer
    Private ForColT3 As Integer
    Private BckColP1 As Integer
    Private BckColP2 As Integer
    Private BckColP3 As Integer
    Private ForColP1 As Integer
    Private ForColP2 As Integer
    Private ForColP3 As Integer
    Private BckColC1 As Integer
    Private BckColC2 As Integer
    Private BckColC3 As Integer
    Private ForColC1 As Integer
    Private ForColC2 As Integer
    Private ForColC3 As Integer
    ''' <summary>
    ''' File names relative to the startup folder, for the pictures placed beside the joker and set
    ''' counters.
    ''' </summary>
    Private ImagSet As String
    Private ImagJok As String

    ''' <summary>
    ''' Kernel32 calls that Keyb uses to switch WOW64 file-system redirection off and back on around
    ''' launching osk.exe.
    ''' </summary>
    Private Declare Function Wow64DisableWow64FsRedirection Lib "kernel32" (ByRef oldvalue As Long) As Boolean
    Private Declare Function Wow64EnableWow64FsRedirection Lib "kernel32" (ByRef oldvalue As Long) As Boolean

    'SUBS START

    Private Sub Form1_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The image and ini paths are built from the exe folder, so the app finds its files
        ' wherever it is copied, such as a removable drive.
        Dim MonCode As String
        Cheminorg = Application.StartupPath

        PathImage = Cheminorg + "\Images\"        'chemin des images
        TxtFile = Cheminorg + "\ini\Casin.ini"            'definit le nom du fichier texte
        Secur.RecupRepParent()      'recup du répertoire parent si le fichier appelant est plus haut...

        AppliEnr = False
        ' The Secur results decide AppliEnr. When the nested Stringcle lookup equals the single
        ' one, the app stays in trial mode. When it is one more, the app counts as registered and
        ' a non-empty MonCode other than the fixed default must equal CodeBase. A False
        ' LectureFichier, or any other result, leaves trial mode on.
        If Secur.LectureFichier() = True Then   'renvoie true si la clé existe et récupère le code 
            If Secur.Stringcle(Secur.Stringcle(517)) = Secur.Stringcle(517) Then
                AppliEnr = False
            ElseIf Secur.Stringcle(Secur.Stringcle(517)) = Secur.Stringcle(517) + 1 Then
                AppliEnr = True
                Secur.RecupCodes()
                MonCode = Secur.FnRead("MonCode")
                ' End stops the whole process at once, before Init runs or the form is shown.
                If MonCode Is Nothing Then End        'interr du lancement appli
                If MonCode.Length > 0 And MonCode <> "AAAAAAAA" Then
                    If MonCode <> Secur.CodeBase Then End
                End If
            End If
        Else
        End If

        ' Must come before Init, because Entetes (called through CreeTablo) writes indices 1 to 4;
        ' ReDim(5) gives indices 0 to 5.
        ReDim MemoLblJoueur(5)   'reserve 5 cdes

        'Configuration des ctrls non toujours visibles selon le nbajoueurs ou NbJoke/Coup
        Init()

        ' Maximizing comes last, so the Location and Size read from the ini serve only as the
        ' restored bounds.
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized      '.Maximized pour ne pas masquer la barre tache
    End Sub

    Private Sub Init()
        ' Order matters here. Read_pool fills the strings that CreeTablo parses, CreeTablo sets
        ' the sizes that PositColorSel uses, and PositImag uses the image names read here.
        Read_pool()  'lecture du ficher ini,
        KeyClosing() ' ferme le clavier visuel s'il est ouvert
        MemoClav = False
        NbClik = 0
        LabelMod = 0
        PartieCommencee = False
        DerPoint = ""
        CreeTablo()
        PositImag()
        Trigger5 = 0
        ' One-second window for the "/" sequence; the timer stays stopped until the first press.
        Timer5.Interval = 1000
        Timer5.Stop()
        ' Player 1 starts, and PositColorSel then frames LblJ1.
        JouEncours = 1
        PositColorSel()
        TxtBoxKit.Focus()
    End Sub

    ''' <summary>
    ''' Reads the ini line by line. "[Name]" opens a section and "key = value" applies to it; lines
    ''' starting with "#" and lines of two characters or fewer are skipped. Section ME targets the
    ''' form itself, and any other section names a control in Controls. Several keys are only stored
    ''' for CreeTablo and PositImag: Location and Size under PNLCLAVIER, the keys ending in 0, 1 and
    ''' 2, FONTJ/P/C and the image keys.
    ''' </summary>
    Private Sub Read_pool()
        Dim txtline As String, Curlab As String, CurItem As String
        Dim Modifts As System.Drawing.FontStyle

        Try
            ' A missing file shows its path and returns without applying any setting.
            If File.Exists(TxtFile) = False Then
                MessageBox.Show(TxtFile & " Absent !")
                Exit Sub
            End If
            Using S As StreamReader = File.OpenText(TxtFile) 'TxtFile repertoire\fichier.ini
                Dim curLBL As String = ""
                Curlab = ""      ' nom du label
                CurItem = ""     ' variable préfixe et item
                ' The loop tests txtline only at the bottom, so the final Nothing from ReadLine
                ' still passes through the body; Len of Nothing is 0, so that line is skipped.
                Do
                    Curlab = ""
                    CurItem = ""

                    txtline = S.ReadLine()
                    If Len(txtline) > 2 Then
                        If Mid$(txtline, 1, 1) <> "#" Then
                            ' Label : 
                            If Mid$(txtline, 1, 1) = "[" Then
                                ' Mid is 1-based and IndexOf is 0-based: for "[Me]", IndexOf("]")
                                ' is 3, so Mid(2, 2) gives "Me".
                                curLBL = Mid(txtline, 2, txtline.IndexOf("]") - 1)
                            Else                                              'toutes proprietes
                                ' For "Size = 650,490", IndexOf("=") is 5, so Curlab is Mid(1, 4)
                                ' = "Size" and CurItem starts at position 7, giving " 650,490"
                                ' before Trim. The key length drops the character just before "=",
                                ' so keys are written with a space before it.
                                Curlab = Mid$(txtline, 1, txtline.IndexOf("=") - 1)                     'isole libelle item
                                CurItem = Mid$(txtline, txtline.IndexOf("=") + 2, Len(txtline))         'isole variable
                            End If
                            CurItem = CurItem.Trim
                            ' Section lines leave Curlab empty, so they change nothing.
                            If Curlab <> "" Then
                                ' Section names and keys are compared upper-cased, so their case
                                ' in the ini does not matter; value text is kept as written.
                                If UCase(curLBL) = "ME" Then

                                    Select Case UCase(Curlab)

                                        Case "LOCATION"
                                            Explode(CurItem, ",")
                                            Location = New System.Drawing.Point(CInt(TabData(0)), CInt(TabData(1)))
                                        Case "SIZE"
                                            Explode(CurItem, ",")
                                            Size = New System.Drawing.Size(CInt(TabData(0)), CInt(TabData(1)))
                                        Case "BACKCOLOR"
                                            Explode(CurItem, ",")
                                            Me.BackColor = Color.FromArgb(CInt(TabData(0)), CInt(TabData(1)), CInt(TabData(2)))
                                        Case "PICTURE"
                                            CheminImage = PathImage & CurItem
                                            If File.Exists(CheminImage) Then
                                                Me.BackgroundImage = System.Drawing.Image.FromFile(CheminImage)
                                                Me.BackgroundImageLayout = ImageLayout.Stretch
                                            End If
                                    End Select
                                Else


                                    Select Case UCase(Curlab)

                                        Case "LOCATION"
                                            If UCase(curLBL) = "PNLCLAVIER" Then
                                                LocAff = CurItem
                                            Else
                                                Explode(CurItem, ",")
                                                Controls(curLBL).Location = New System.Drawing.Point(CInt(TabData(0)), CInt(TabData(1)))
                                            End If
                                        Case "SIZE"
                                            If UCase(curLBL) = "PNLCLAVIER" Then
                                                TailleAff = CurItem
                                            Else
                                                Explode(CurItem, ",")
                                                Controls(curLBL).Size = New System.Drawing.Size(CInt(TabData(0)), CInt(TabData(1)))
                                            End If
                                        Case "BORDERSTYLE"
                                            If CurItem = "Y" Then BordCell = True Else BordCell = False 'propertybags opt
                                        Case "BACKCOLOR"
                                            ' For controls, "0,0,0" gives a transparent background
                                            ' rather than black.
                                            If CurItem = "0,0,0" Then
                                                Controls(curLBL).BackColor = Color.Transparent
                                            Else
                                                Explode(CurItem, ",")
                                                Controls(curLBL).BackColor = Color.FromArgb(CInt(TabData(0)), CInt(TabData(1)), CInt(TabData(2)))
                                            End If

                                        Case "FORECOLOR"
                                            Explode(CurItem, ",")
                                            Controls(curLBL).ForeColor = Color.FromArgb(CInt(TabData(0)), CInt(TabData(1)), CInt(TabData(2)))
                                        Case "BACKCOLOR0"
                                            BckColorTete = CurItem
                                        Case "FORECOLOR0"
                                            ForColorTete = CurItem
                                        Case "BACKCOLOR1"
                                            BckColorTLig = CurItem
                                        Case "FORECOLOR1"
                                            ForColorTLig = CurItem
                                        Case "BACKCOLOR2"
                                            BckColorCell = CurItem
                                        Case "FORECOLOR2"
                                            ForColorCell = CurItem
                                        Case "TEXT"
                                            Controls(curLBL).Text = CurItem
                                        Case "FONT"
                                            Explode(CurItem, ",")
                                            ' When the third field is neither GRAS nor NORMAL,
                                            ' Modifts keeps its earlier value (Regular at first);
                                            ' the size is rounded by CInt.
                                            If UCase(TabData(2).Trim) = "GRAS" Then Modifts = FontStyle.Bold Else If UCase(TabData(2).Trim) = "NORMAL" Then Modifts = FontStyle.Regular
                                            Dim monPoliceA As New Font(TabData(0).Trim, CInt(TabData(1)), Modifts)
                                            Controls(curLBL).Font = monPoliceA
                                        Case "FONTJ"
                                            FontJ = CurItem
                                        Case "FONTP"
                                            FontP = CurItem
                                        Case "FONTC"
                                            FontC = CurItem
                                        Case "VISIBLE"
                                            Controls(curLBL).Visible = CBool(CurItem)
                                        Case "PICTURE"
                                            ' Control pictures are looked up relative to the exe
                                            ' folder, while the form's PICTURE uses the Images
                                            ' folder.
                                            If File.Exists(Cheminorg & "\" & CurItem) Then
                                                Controls(curLBL).BackgroundImage = System.Drawing.Image.FromFile(Cheminorg & "\" & CurItem)
                                                Controls(curLBL).BackgroundImageLayout = ImageLayout.Stretch
                                            End If
                                        Case "SIZETETE"
                                            CoeffTete = CurItem

                                        Case "SIZETETEL"
                                            CoeffTeteL = CurItem
                                        Case "IMAGSET"
                                            ImagSet = CurItem
                                        Case "IMAGJOK"
                                            ImagJok = CurItem

                                    End Select
                                End If
                            End If




                        End If
                    End If
                Loop While txtline IsNot Nothing
            End Using
        Catch ex As Exception
            ' Any exception in the loop ends the whole read at that line; settings applied before
            ' it remain. Examples are a non-numeric value or a section that names no control.
            MessageBox.Show("Fichier .Ini absent du répertoire.", "Configuration", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Only "/" acts here; backspace, Enter, Esc and space are matched and ignored.
    ''' </summary>
    Private Sub Me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress   'retourne le keycode

        Select Case Asc(e.KeyChar)
            Case 8
            Case 13   'cr
            Case 27   'esc
            Case 32  'space
            Case 47   'slash
                ToucheSlash()
        End Select


    End Sub

    ''' <summary>
    ''' Converts the stored ini strings into numbers and builds the board. Example with TailleAff
    ''' "650,490" and SIZETETE 0.5: TailleCelx = 650 / 10 = 65, TailleCely = 490 / 5 = 98, and
    ''' Tailletet = 98 × 0.5 = 49.
    ''' </summary>
    Private Sub CreeTablo()   'Dès ici les valeurs sont définies

        ' DEFINITION COULEURS

        Explode(BckColorTete, ",") 'couleur fond de l'entete Gains
        BckColT1 = CInt(TabData(0))
        BckColT2 = CInt(TabData(1))
        BckColT3 = CInt(TabData(2))

        Explode(ForColorTete, ",") 'couleur lettres de l'entete Gains
        ForColT1 = CInt(TabData(0))
        ForColT2 = CInt(TabData(1))
        ForColT3 = CInt(TabData(2))

        Explode(BckColorTLig, ",") 'couleur fond de l'entete lignes
        BckColP1 = CInt(TabData(0))
        BckColP2 = CInt(TabData(1))
        BckColP3 = CInt(TabData(2))

        Explode(ForColorTLig, ",") 'couleur lettres de l'entete lignes
        ForColP1 = CInt(TabData(0))
        ForColP2 = CInt(TabData(1))
        ForColP3 = CInt(TabData(2))

        Explode(BckColorCell, ",") 'couleur fond des cellules
        BckColC1 = CInt(TabData(0))
        BckColC2 = CInt(TabData(1))
        BckColC3 = CInt(TabData(2))

        Explode(ForColorCell, ",") 'couleur lettres des cellules
        ForColC1 = CInt(TabData(0))
        ForColC2 = CInt(TabData(1))
        ForColC3 = CInt(TabData(2))
        'FIN COULEURS

        ' REGLAGE TAILLES DES CELLULES
        Explode(TailleAff, ",") ' 650,490 
        Sixx = CInt(TabData(0))
        Sixy = CInt(TabData(1))
        TailleCelx = CInt(Sixx / NbColonnes)
        TailleCely = CInt(Sixy / NbLignes)
        ' The Decimal product is rounded when assigned to the Integer, with ties going to even.
        Tailletet = (TailleCely * CDec(CoeffTete))  '0.5 est le décimal de réduction (50% LARGEUR TETE)
        TailletetL = (TailleCelx * CDec(CoeffTeteL)) 'LARGEUR DES TETES DE LIGNES (3 JOUEURS)
        ' CHOIX DU NB DE CELLULES

        Explode(LocAff, ",")
        Locx = CInt(TabData(0))
        locy = CInt(TabData(1))

        ' Entetes counts one fewer than it is given, so this lays out LblP1 to LblP9 as column
        ' headers and LblJ1 to LblJ4 as row headers.
        Entetes("LblP", NbColonnes, FontP)  'création entetes ( les lblp )
        Entetes("LblJ", 5, FontJ)
        InitAffCell()        ' crée les cellules des scores
    End Sub


    ''' <summary>
    ''' After the decrement, the NbrElem = 4 test picks the row-header layout for LblJ, and any
    ''' other count gets the column layout. Each label takes the P colors. Its font is parsed from
    ''' Fonte on every pass, because Explode overwrites TabData each time.
    ''' </summary>
    Private Sub Entetes(LblObj As String, NbrElem As Integer, Fonte As String) 'Appelle dépendant des contraintes en cours
        Dim Modifts As System.Drawing.FontStyle
        Dim IncrLab As Integer
        ' When the header row is shorter than a cell, Tl = TailleCely - Tailletet lifts each row
        ' header into line with the cells. For example, 98 - 49 = 49, so LblJ1's top is locy + 98
        ' - 49 = locy + 49, the same as cell row 1.
        If TailleCely < Tailletet Then Tl = TailleCely Else Tl = TailleCely - Tailletet       'positionnement affichage text centré sur cellule
        If TailletetL < TailleCelx Then Tc = TailleCelx Else Tc = TailletetL - TailleCelx    'gain taille largeur entete ligne
        NbrElem = NbrElem - 1  'soustrait 1 pour car le démarrage est en 1 et non en 0 dans l'affectation des ctrls

        For IncrLab = 1 To NbrElem
            Controls(LblObj & IncrLab).BackColor = Color.FromArgb(BckColP1, BckColP2, BckColP3)
            Controls(LblObj & IncrLab).ForeColor = Color.FromArgb(ForColP1, ForColP2, ForColP3)
            If NbrElem = 4 Then       'hauteur ligne tete sur 4 joueurs
                Controls(LblObj & IncrLab).Width = TailletetL
                Controls(LblObj & IncrLab).Top = locy + TailleCely * (IncrLab) - Tl
                Controls(LblObj & IncrLab).Left = Locx
                ' Row headers copy the names from LblNomJ1 to LblNomJ4, so those labels must hold
                ' the names before CreeTablo runs.
                Controls(LblObj & IncrLab).Text = Controls("LblNomJ" & IncrLab).Text      'application nom joueur dans lable
                MemoLblJoueur(IncrLab) = (Controls("LblNomJ" & IncrLab).Text)
                Controls(LblObj & IncrLab).Height = TailleCely
            Else
                Controls(LblObj & IncrLab).Width = TailleCelx
                Controls(LblObj & IncrLab).Top = locy
                Controls(LblObj & IncrLab).Left = Locx + TailleCelx * (IncrLab) + Tc
                Controls(LblObj & IncrLab).Height = Tailletet
            End If
            Explode(Fonte, ",")
            If UCase(TabData(2).Trim) = "GRAS" Then Modifts = FontStyle.Bold Else If UCase(TabData(2).Trim) = "NORMAL" Then Modifts = FontStyle.Regular
            Dim monPoliceA As New Font(TabData(0).Trim, CInt(TabData(1)), Modifts)
            Controls(LblObj & IncrLab).Font = monPoliceA
        Next
        ' Both selector bars are painted red here; PositColorSel sizes and places them.
        Controls("LblSel1").BackColor = System.Drawing.Color.FromArgb(255, 0, 0) 'joueur en cours
        Controls("LblSel2").BackColor = System.Drawing.Color.FromArgb(255, 0, 0)
    End Sub

    ''' <summary>
    ''' Frames the current row with two 10-pixel bars. LblSel1 sits just left of LblJn, and LblSel2
    ''' sits at Locx + TailletetL + 9 × TailleCelx, the right edge of the ninth cell. Clearing
    ''' DerPoint means a new player's first click is never taken as a repeat.
    ''' </summary>
    Private Sub PositColorSel()
        DerPoint = ""  ' passe une valeur incohérente
        Controls("LblSel1").Width = NbColonnes      'bord fixe pour selecteur joueur en cours
        Controls("LblSel1").Height = Controls("LblJ" & JouEncours.ToString).Height
        Controls("LblSel1").Top = Controls("LblJ" & JouEncours.ToString).Top
        Controls("LblSel1").Left = Controls("LblJ" & JouEncours.ToString).Left - NbColonnes
        Controls("LblSel2").Width = NbColonnes        'bord fixe pour selecteur joueur en cours
        Controls("LblSel2").Height = Controls("LblJ" & JouEncours.ToString).Height
        Controls("LblSel2").Top = Controls("LblJ" & JouEncours.ToString).Top
        Controls("LblSel2").Left = Locx + TailletetL + TailleCelx * 9
    End Sub

    ''' <summary>
    ''' Builds 4 × 9 labels named LblL{row}C{col}; labelList_MouseAct and LblRazClick find the cells
    ''' by that name. The cell font is parsed once before the loops, which works only because
    ''' nothing inside them calls Explode.
    ''' </summary>
    Private Sub InitAffCell()
        'idem CreatCells en initialisant les cellules  affichage des scores
        Dim LigId, ColId As Integer, N1 As String, N2 As String
        Dim Modifts As System.Drawing.FontStyle
        Dim MonPolice As Font


        Explode(FontC, ",")

        If UCase(TabData(2).Trim) = "GRAS" Then Modifts = FontStyle.Bold Else If UCase(TabData(2).Trim) = "NORMAL" Then Modifts = FontStyle.Regular


        For LigId = 1 To 4
            N1 = LigId.ToString.Trim
            For ColId = 1 To NbColonnes - 1
                N2 = ColId.ToString.Trim
                Dim b As New Windows.Forms.Label
                With b

                    .Size = New System.Drawing.Size(TailleCelx, TailleCely)
                    ' This equals Locx + TailletetL + TailleCelx × (ColId - 1), so column 1 starts
                    ' right after the row header; with Locx 0, TailletetL 80 and a 65-pixel cell,
                    ' column 3 starts at 210.
                    .Left = Locx + (TailletetL - TailleCelx) + TailleCelx * (ColId)
                    ' This equals locy + Tailletet + TailleCely × (LigId - 1), so row 1 sits right
                    ' below the header row; with Tailletet 49 and a 98-pixel cell, row 2 starts at
                    ' locy + 147.
                    .Top = locy + TailleCely * (LigId) - (TailleCely - Tailletet)
                    .AutoSize = False
                    .BackColor = System.Drawing.Color.FromArgb(BckColC1, BckColC2, BckColC3)
                    .ForeColor = System.Drawing.Color.FromArgb(ForColC1, ForColC2, ForColC3)
                    .Name = "LblL" & N1 & "C" & N2
                    .Text = ""
                    .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle

                    .TextAlign = ContentAlignment.MiddleCenter
                    MonPolice = New Font(TabData(0).Trim, CInt(TabData(1)), Modifts)
                    .Font = MonPolice

                End With
                ' All cells share one handler, which tells them apart by the sender's Name.
                AddHandler b.MouseDown, AddressOf labelList_MouseAct
                Me.Controls.AddRange(New Windows.Forms.Control() {b})

            Next ColId
        Next LigId

    End Sub


    ''' <summary>
    ''' Each picture is made square at its counter's height and placed flush right of CptJokerN or
    ''' CptMancheN; its image is loaded only if the file exists.
    ''' </summary>
    Private Sub PositImag()       'Positionne les images selon l'emplacement des Compteurs
        Dim LigId As Integer, N1 As String, N2 As Integer

        For LigId = 1 To 4
            N1 = LigId.ToString.Trim
            N2 = Me.Controls("CptJoker" & N1).Height()
            With Me.Controls("PictJok" & N1)
                .Size = New System.Drawing.Size(N2, N2)
                .Left = Me.Controls("CptJoker" & N1).Left + Me.Controls("CptJoker" & N1).Width
                .Top = Me.Controls("CptJoker" & N1).Top
                If File.Exists(Cheminorg & "\" & ImagJok) Then
                    .BackgroundImage = System.Drawing.Image.FromFile(Cheminorg & "\" & ImagJok)
                    .BackgroundImageLayout = ImageLayout.Stretch
                End If
            End With

        Next

        For LigId = 1 To 4
            N1 = LigId.ToString.Trim
            N2 = Me.Controls("CptManche" & N1).Height()
            With Me.Controls("PictSet" & N1)
                .Size = New System.Drawing.Size(N2, N2)
                .Left = Me.Controls("CptManche" & N1).Left + Me.Controls("CptManche" & N1).Width
                .Top = Me.Controls("CptManche" & N1).Top
                If File.Exists(Cheminorg & "\" & ImagSet) Then
                    .BackgroundImage = System.Drawing.Image.FromFile(Cheminorg & "\" & ImagSet)
                    .BackgroundImageLayout = ImageLayout.Stretch
                End If
            End With
        Next


    End Sub


    ''' <summary>
    ''' A left click raises a score cell by one and a right click lowers it by one.
    ''' </summary>
    Private Sub labelList_MouseAct(ByVal sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Dim x As Integer, MonCtl As String
        Dim Ch As String = DirectCast(sender, Label).Name
        ' In a cell name, "L" is followed by a digit only in the row part: "LblL2C7" contains
        ' "L2", so only the current player's row reacts.
        If InStr(1, Ch, "L" & JouEncours.ToString, CompareMethod.Binary) = 0 Then Exit Sub 'empêche le mauvais tour de jeu
        ' A repeated left click on the same cell by the same player is refused; a right click on
        ' that cell goes on without updating DerPoint.
        If DerPoint = Ch And MemoJoueur = JouEncours Then 'controle de non répétition : même point joué deux fois de suite
            If e.Button = System.Windows.Forms.MouseButtons.Left Then MessageBox.Show("Joué le point précédent !", "POINT INTERDIT") : Exit Sub
        Else            'interdit de jouer 2 fois de suite le même joueur
            DerPoint = Ch   'stock le point de jeu 
            MemoJoueur = JouEncours
        End If

        If InStr(1, Ch, "L" & JouEncours.ToString, CompareMethod.Binary) > 0 Then
            If e.Button = System.Windows.Forms.MouseButtons.Left Then
                If DirectCast(sender, Label).Text <> "X" Then DirectCast(sender, Label).Text = IncrSet(DirectCast(sender, Label).Text, 1)   'ctrl existence variable
            ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
                DirectCast(sender, Label).Text = IncrSet(DirectCast(sender, Label).Text, -1)
                ' Clearing DerPoint after a removal lets the same cell be raised again straight
                ' away.
                DerPoint = ""  'passe une valeur illogique
            End If

            ' The check runs before the count. Clicks 1 to 11 pass; the 12th still changes its
            ' cell, then shows the message and restarts the game as R.A.Z. does, with NbClik back
            ' to 0. Right clicks count too.
            If AppliEnr = False And NbClik > NbColonnes Then
                MessageBox.Show("Fin de l'essai", "DEMONSTRATION CASIN")
                LblRazClick()
                NbClik = 0
                Exit Sub
            End If
            If AppliEnr = False Then
                NbClik += 1
            End If
            ' The first accepted click disables NbrPoint1 to 4, which freezes each player's target
            ' for IncrSet until LblRazClick enables them again.
            If PartieCommencee = False Then
                For x = 1 To 4    'bloque la selection joueur après le début de la partie
                    MonCtl = x.ToString.Trim
                    Controls("NbrPoint" & MonCtl).Enabled = False
                Next x
                PartieCommencee = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The tick a second after the first press stops the timer and clears the count, so "/"
    ''' presses spread over more than a second start over.
    ''' </summary>
    Private Sub Timer5_Tick(sender As System.Object, e As System.EventArgs) Handles Timer5.Tick 'CLose de vérif action bouton 1 seconde
        Trigger5 = 0                                                                'triggers gérés dans chaque sub et reset en 0
        Timer5.Enabled = False
    End Sub

    ''' <summary>
    ''' Key presses advance Trigger5. A press that finds 2 starts a shutdown after 3 seconds, while
    ''' the Timer5 tick resets the count. Only three presses within a second reach it.
    ''' </summary>
    Private Sub ToucheSlash()
        If Trigger5 = 2 Then
            Trigger5 = 0
            Timer5.Enabled = False
            ' The arguments ask Windows to shut down after three seconds.
            Process.Start("C:\Windows\System32\shutdown.exe", "-s -t 3")
        Else
            Trigger5 += 1
            Timer5.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Toggles the on-screen keyboard. Opening starts osk; closing kills it, hides TxtBoxNom and
    ''' gives focus back to the form.
    ''' </summary>
    Private Sub PctClavier_Click(sender As Object, e As System.EventArgs) Handles ImaClavier.Click
        If MemoClav = False Then     'Clic pour appeler le pavé tact
            Keyb()      'call du pad
            MemoClav = True
        Else
            KeyClosing() 'fermeture pad
            MemoClav = False
            Controls("TxtBoxNom").Visible = False
            Me.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Every keystroke in TxtBoxNom is copied to both the grid header and the name label of player
    ''' LabelMod, so the two stay equal while typing.
    ''' </summary>
    Private Sub TxtBoxNom_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtBoxNom.TextChanged  ' gere l'update des labels
        Controls("LblJ" & LabelMod).Text = Controls("TxtBoxNom").Text
        Controls("LblNomJ" & LabelMod).Text = Controls("TxtBoxNom").Text

    End Sub

    ''' <summary>
    ''' Each name label sets LabelMod before opening the editor, so the TextChanged copy targets
    ''' that player.
    ''' </summary>
    Private Sub LblNomJ1_Click(sender As Object, e As System.EventArgs) Handles LblNomJ1.Click
        LabelMod = 1
        DrawLblTitre("LblNomJ1")
    End Sub

    Private Sub LblNomJ2_Click(sender As Object, e As System.EventArgs) Handles LblNomJ2.Click
        LabelMod = 2
        DrawLblTitre("LblNomJ2")
    End Sub

    Private Sub LblNomJ3_Click(sender As Object, e As System.EventArgs) Handles LblNomJ3.Click
        LabelMod = 3
        DrawLblTitre("LblNomJ3")
    End Sub

    Private Sub TxtBoxKit_Click(sender As Object, e As System.EventArgs) Handles TxtBoxKit.Click
        TxtBoxKit.Text = ""
    End Sub

    Private Sub LblNomJ4_Click(sender As Object, e As System.EventArgs) Handles LblNomJ4.Click
        LabelMod = 4
        DrawLblTitre("LblNomJ4")
    End Sub

    ''' <summary>
    ''' Lays TxtBoxNom over the clicked name label with the label's text, colors and font, so
    ''' editing appears in place. Setting Text here fires TextChanged, which writes the same name
    ''' back to both labels.
    ''' </summary>
    Private Sub DrawLblTitre(Objai As String)
        Controls("TxtBoxNom").Text = Controls(Objai).Text
        Controls("TxtBoxNom").Width = Controls(Objai).Width
        Controls("TxtBoxNom").Left = Controls(Objai).Left
        Controls("TxtBoxNom").Top = Controls(Objai).Top + 1
        Controls("TxtBoxNom").Height = Controls(Objai).Height + 2
        Controls("TxtBoxNom").BackColor = Controls(Objai).BackColor
        Controls("TxtBoxNom").ForeColor = Controls(Objai).ForeColor
        Controls("TxtBoxNom").Font = Controls(Objai).Font
        Controls("TxtBoxNom").Visible = True
        Controls("TxtBoxNom").Focus()
    End Sub


    ''' <summary>
    ''' Clicking a row header makes that player current and moves the selector bars.
    ''' </summary>
    Private Sub LblJ1_Click(sender As Object, e As System.EventArgs) Handles LblJ1.Click
        JouEncours = 1
        PositColorSel()
    End Sub

    Private Sub LblJ2_Click(sender As Object, e As System.EventArgs) Handles LblJ2.Click
        JouEncours = 2
        PositColorSel()
    End Sub

    Private Sub LblJ3_Click(sender As Object, e As System.EventArgs) Handles LblJ3.Click
        JouEncours = 3
        PositColorSel()
    End Sub

    Private Sub LblJ4_Click(sender As Object, e As System.EventArgs) Handles LblJ4.Click
        JouEncours = 4
        PositColorSel()
    End Sub


    Private Sub EffaceSelect()
        Controls("TxtBoxNom").Text = ""
    End Sub

    Private Sub Validation()
        Controls("TxtBoxNom").Visible = False
    End Sub

    ' FUNCTIONS    'ajoute ou enleve 1 (ou -1 = x) au set nommé et ajoute le joker...
    Private Function IncrSet(ByVal ValSet As String, ByVal AjouretirUn As Integer) As String
        ' The target comes from the current player's NbrPoint text. A step of +1 counts up and
        ' returns "X" when the count reaches the target, and -1 on "X" goes back to target - 1.
        ' Results of 0 or less show as blank. With target 3: "" gives "1", "2" gives "X", and "X"
        ' minus one gives "2". With target 1: "" gives "X", and removing from "X" gives "".
        Dim L As Integer, NbJeu As Integer
        NbJeu = CInt(Controls("NbrPoint" & JouEncours.ToString).Text)  'ValeursJeu

        If AjouretirUn = 1 Then   'ajoute
            If ValSet <> "X" Then
                If ValSet = "" Then ValSet = "0"
                L = CInt(ValSet) + AjouretirUn
                If L = NbJeu Then
                    Return "X"
                End If
            Else
                Return "X"
            End If
        ElseIf AjouretirUn = -1 Then
            If ValSet = "X" Then   ' le retire
                If NbJeu - 1 = 0 Then Return ""
                Return (NbJeu - 1).ToString.Trim    '+1 puisrecomplete
            Else
                If ValSet = "" Then ValSet = "0"
                L = CInt(ValSet) + AjouretirUn
            End If
        Else
            ' Any other step is simply added, under the same blank rule.
            If ValSet = "" Then ValSet = "0"
            L = CInt(ValSet) + AjouretirUn
        End If

        If L > 0 Then
            Return L.ToString.Trim  'en chaine...
        Else
            Return "" 'AFFICHE RIEN
        End If
    End Function

    ' SUBS
    Private Sub Keyb()
        Dim OldValue As Long
        ' The x86 Program Files folder is taken as a sign of 64-bit Windows. Redirection is
        ' switched off so the System32 path reaches the 64-bit osk.exe, then switched back on. If
        ' switching it off fails, nothing is started.
        If Directory.Exists("C:\Program Files (x86)") Then
            If Wow64DisableWow64FsRedirection(OldValue) Then
                Process.Start(osk)
                Wow64EnableWow64FsRedirection(OldValue)
            End If
        Else
            Process.Start(osk)
        End If
    End Sub

    'TAB DES PROCESSUS   SUB
    Private Sub KeyClosing()
        Dim ProcessList As Process(), P As Process
        ' Every running process named osk is killed, whether or not this app started it.
        ProcessList = Process.GetProcessesByName("osk")  'the osk processes running
        For Each P In ProcessList
            If (String.Compare(P.ProcessName, "osk", True) = 0) Then
                P.Kill()
            End If
        Next P
        ' Clearing LabelMod ends the link between the editor and the player whose name was being
        ' edited.
        LabelMod = 0  ' en cours dans le programme
    End Sub

    'SUB
    Private Sub Explode(ByVal chaine As String, ByVal sep As String)
        ' Split cuts on the whole sep string, so "650,490" with "," gives "650" and "490".
        TabData = Split(chaine, sep) 'sep est separateur
    End Sub


   
    Private Sub LblRaz_Click(sender As Object, e As System.EventArgs) Handles LblRaz.Click
        LblRazClick()
    End Sub

    ''' <summary>
    ''' Shared by the R.A.Z. label and the trial limit. It makes player 1 current, blanks all 36
    ''' cells, unlocks the targets, sets the joker counters to "0" and clears PartieCommencee, so
    ''' the next click locks the targets again. The CptManche counters are not changed here.
    ''' </summary>
    Private Sub LblRazClick()
        Dim Lig As Integer, LigS As String, Col As Integer, ColS As String
        JouEncours = 1
        PositColorSel()
        For Lig = 1 To 4
            LigS = Lig.ToString.Trim
            For Col = 1 To 9
                ColS = Col.ToString.Trim
                Controls("LblL" & LigS & "C" & ColS).Text = ""
            Next
            Controls("NbrPoint" & LigS).Enabled = True
            Controls("TxtBoxNom").Visible = False
            Controls("CptJoker" & LigS).Text = "0"
        Next Lig
        PartieCommencee = False
        Me.Focus()
    End Sub

    Private Sub LblExit_Click(sender As Object, e As System.EventArgs) Handles LblExit.Click
        'FERMETURE CORRECTE 
        Close() 'ferme la feuille
    End Sub


  
End Class
