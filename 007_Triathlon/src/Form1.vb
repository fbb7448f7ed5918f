' Runs a two-player scoreboard in which each player works through three rows, each with a target
' value in its LblDist label, with series adding up in LblSco, innings counted in LblReprise and
' averages shown in LblMoyenne. Every Init reads the layout, colours, game modes and behaviour
' options from an ini file through Read_pool, after Form1_Load has checked Secur and set AppliEnr.
' Digits typed on the keypad build SerieComposee, and Validation then adds it to the active cell,
' moves the row on or passes the turn, updates averages and colours, and checks for the end of the
' game; Enter, the validate image or Timer1 can call Validation. Right-clicking a score label
' opens a correction overlay that the next Validation writes back. Right-clicking a name label,
' before play starts, opens edit boxes and the on-screen keyboard. The routines share their state
' through fields such as JoueurEnCours, ModJeuActif, Points, Reprises and the TabData array that
' Explode fills.
Option Explicit On
Imports System.IO
Imports System.Drawing.Font
Imports Microsoft.Win32.Registry
Imports Microsoft.Win32

Public Class Form1

  ''' <summary>
  ''' Full path to the on-screen keyboard; Keyb starts it and KeyClosing kills it by process name.
  ''' </summary>
  Private ReadOnly osk As String = "C:\Windows\System32\osk.exe"

  ''' <summary>
  ''' Shared paths built in Form1_Load from the startup folder; IniFile is set only after the Secur
  ''' checks pass.
  ''' </summary>
  Shared Property IniFile As String
  Shared Property PathImage As String
  Shared Property PathIni As String
  Shared Property PathFlag As String
  Shared Property Cheminorg As String

  ''' <summary>
  ''' Format strings picked through FormatMoy by the number of decimals configured for a mode, so
  ''' 2.5 shows as "2.50" with two decimals or "2.500" with three.
  ''' </summary>
  Protected Friend Const Formatmoy2 = "{0:0.00}"
  Protected Friend Const Formatmoy3 = "{0:0.000}"

  Dim TabData() As String
  Dim Sttrig As String
  Dim Sttrig2 As String
  Dim i As Integer
  Dim JoueurEnCours As Integer
  ''' <summary>
  ''' ModJeuActif(player) holds that player's active row, 1 to 3; Init resets both players to row 1.
  ''' </summary>
  Dim ModJeuActif() As Integer
  ''' <summary>
  ''' Points and Reprises are indexed (player, row) and, after Init's ReDim, used from 1; Points
  ''' holds the cell's score and Reprises its inning count.
  ''' </summary>
  Dim Points(,) As Integer = New Integer(1, 1) {}
  Dim Reprises(,) As Integer = New Integer(1, 1) {}
  Dim ModesJeu() As String
  Dim PresetMod() As Integer
  Dim BC1 As String
  Dim BC2 As String
  Dim BC3 As String
  Dim FCN As String
  Dim FCA As String
  Dim FCB As String
  Dim FCC As String
  Dim BacCor As String
  Dim ForCor As String
  Dim BakColorMod() As String
  Dim ForColorMod() As String
  Dim NbDecimales() As Integer
  Dim IndCbo() As Integer
  ''' <summary>
  ''' Number of Timer1 ticks after the last digit before Validation runs on its own, read from the
  ''' DELAI key.
  ''' </summary>
  Dim TempsLatence As Integer
  Dim SerieComposee As String
  ''' <summary>
  ''' Number of rows per player, used by InverseJoueurs to swap all of them.
  ''' </summary>
  Protected Friend Const Repetmax = 3
  ''' <summary>
  ''' Counts 0 and slash presses for the key sequence handled in Touche0 and ToucheSlash; Timer5
  ''' clears it.
  ''' </summary>
  Dim Trigger5 As Integer
  Dim CompteurLatence As Integer
  Dim ModifNom As Boolean
  Dim MemoModif As String
  Dim FormatMoy() As String
  Dim ModMoy As Integer
  Dim JeuDemare As Boolean
  ''' <summary>
  ''' Saved names and distances indexed (team, row, 1 for the name or 2 for the distance), used by
  ''' GestionNoms when CONSERVENOMS is 2.
  ''' </summary>
  Dim MemoJoueurs(,,) As String = New String(1, 1, 1) {}
  ''' <summary>
  ''' Scoring variant from MODEEVOLUTION: 1 keeps +/- on the pending series only, 2 also changes the
  ''' score label at once.
  ''' </summary>
  Dim Evolution As Integer
  Dim EffaceNoms As Integer
  Dim Corrige As String
  ''' <summary>
  ''' End-of-game rule from FINDEPARTIE: 1 ends as soon as a player finishes row 3, 2 gives player 2
  ''' one last turn when player 1 finishes first.
  ''' </summary>
  Dim Finish As Integer
  Dim FlagFinish As Boolean
  ''' <summary>
  ''' Set once player 2 has been given that last turn under Finish = 2, so his next validation ends
  ''' the game.
  ''' </summary>
  Dim MemodeuxFin As Boolean
  ''' <summary>
  ''' Innings allowed per cell when AppliEnr is False; Validation restarts the board once a cell
  ''' goes past this count.
  ''' </summary>
  Protected Friend Const NbRepMax = 5

  ''' <summary>
  ''' Set by Form1_Load from the Secur comparison; False turns on the NbRepMax limit in Validation.
  ''' </summary>
  Dim AppliEnr As Boolean

  ''' <summary>
  ''' kernel32 calls that Keyb uses around Process.Start so that, on 64-bit Windows, a 32-bit
  ''' process reaches the real System32 folder instead of SysWOW64.
  ''' </summary>
  Private Declare Function Wow64DisableWow64FsRedirection Lib "kernel32" (ByRef oldvalue As Long) As Boolean
  Private Declare Function Wow64EnableWow64FsRedirection Lib "kernel32" (ByRef oldvalue As Long) As Boolean

#Region "Demarrage"
  ''' <summary>
  ''' Builds the folder paths from the startup path, runs the Secur checks, and only then loads the
  ''' ini file and builds the board through Init.
  ''' </summary>
  Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    Cheminorg = Application.StartupPath
    PathImage = Cheminorg & "\Images\"
    PathIni = Cheminorg & "\Ini\"
    PathFlag = Cheminorg & "\Flag\"

    ' A False result from LectureFichier ends the program at once with End, before any ini
    ' reading.
    Secur.RecupRepParent()
    ' Stringcle is called with 517 and its result fed back in; equality sets AppliEnr to False,
    ' one more than that value sets it to True, and any other result leaves AppliEnr at its
    ' default of False.
    If Secur.LectureFichier() Then 'on regarde si le fichier flag est present
      If Secur.Stringcle(Secur.Stringcle(517)) = Secur.Stringcle(517) Then
        AppliEnr = False
      ElseIf Secur.Stringcle(Secur.Stringcle(517)) = Secur.Stringcle(517) + 1 Then
        AppliEnr = True
        Secur.RecupCodes()
        Dim MonCode As String = Secur.FnRead("MonCode")
        If MonCode Is Nothing Then
          End
        ElseIf MonCode.Length > 0 And MonCode <> "AAAAAAAA" Then
          If MonCode <> Secur.CodeBase Then
            End
          End If
        End If
      End If
    Else
      End
    End If
    ' The ini path is set here rather than with the other paths, so Init, which reads it, has to
    ' run after this line.
    IniFile = PathIni & "TriAthlon.ini"
    Init()
    ActiveControl = LblEncour
  End Sub

#End Region

#Region "Initialisation"
  ''' <summary>
  ''' Resets the game state and reapplies the whole ini file; it is called at load, by the reset
  ''' image, and when the trial limit is hit in Validation.
  ''' </summary>
  Private Sub Init()

    ' ReDim without Preserve empties these arrays, so points, innings, modes, colours and presets
    ' all start from zero or Nothing before Read_pool fills them again. Init itself sets no score,
    ' inning or average label; any reset of their text comes from TEXT entries in the ini file.
    ReDim ModesJeu(10)
    ReDim ModJeuActif(3)
    ReDim Points(2, 3)
    ReDim Reprises(2, 3)
    ReDim BakColorMod(10)
    ReDim ForColorMod(10)
    ReDim NbDecimales(10)
    ReDim FormatMoy(3)
    ReDim IndCbo(10)
    ReDim PresetMod(4)

    ' The form is hidden while Read_pool moves and resizes controls and is shown again at the end
    ' of Init.
    Visible = False

    Read_pool()
    KeyClosing()
    ' MemoJoueurs keeps its declared size (1,1,1) until the first ReDim, so a first bound of 1
    ' means this is the first Init. ReDim without Preserve empties the names. The value 2 restores
    ' the names saved at the first validation, once there has been one.
    If UBound(MemoJoueurs, 1) = 1 Or EffaceNoms = 1 Then 'si = 1 noms à effacer si = 0 on conserve les noms
      ReDim MemoJoueurs(2, 3, 2)
    ElseIf EffaceNoms = 2 And MemoJoueurs(1, 1, 1) IsNot Nothing Then
      GestionNoms("remet")
    End If
    ModifNom = False
    JeuDemare = False
    JoueurEnCours = 1
    ModMoy = 1
    FormatMoy(2) = Formatmoy2
    FormatMoy(3) = Formatmoy3
    ModJeuActif(1) = 1
    ModJeuActif(2) = 1
    LblEncour.Text = "00"
    Timer1.Stop()
    Corrige = ""
    SerieComposee = ""
    LblCorrige.Text = ""
    LblCorrige.Visible = False
    FlagFinish = False
    MemodeuxFin = False

    If MemoModif <> "" Then
      TxtBoxNom.Visible = False
      TxtBoxDist.Visible = False
      MemoModif = ""
    End If

    ImgSwap.Visible = True
    Evocolor()
    ChargeCbo()

    Visible = True

  End Sub

  ''' <summary>
  ''' Reads the ini file line by line: a "[Name]" line opens a section, and a "Key = value" line
  ''' applies to the form when the section is ME, or otherwise to the control whose name equals the
  ''' section. Any exception stops the reading at that line and shows one error message, so entries
  ''' after a faulty line are not applied.
  ''' </summary>
  Private Sub Read_pool()

    Try

      If Not File.Exists(IniFile) Then

        MessageBox.Show(IniFile & " Absent !")

        Exit Sub

      Else

        Using sr As StreamReader = File.OpenText(IniFile)
          Dim S, SName, SValue, Section As String
          SName = ""
          SValue = ""
          Section = ""

          Do
            SName = ""
            SValue = ""
            S = sr.ReadLine()

            ' Lines of two characters or fewer and lines starting with # are skipped; at end of
            ' file ReadLine returns Nothing, whose Len is 0, so that last pass does nothing before
            ' the loop ends.
            If Len(S) > 2 Then
              If Mid(S, 1, 1) <> "#" Then

                ' Lecture sections
                If Mid(S, 1, 1) = "[" Then

                  ' For "[LblNom11]" IndexOf("]") is 9, so Mid(S, 2, 8) gives "LblNom11".
                  Section = Mid(S, 2, S.IndexOf("]") - 1)
                  'si c'est du texte le label
                Else

                  ' This needs exactly one space before "=". For "Size = 10,20", IndexOf("=")
                  ' is 5, so Mid(S, 1, 4) gives "Size" and the value starts at position 7,
                  ' which gives " 10,20", trimmed to "10,20". A line with no "=" makes Mid
                  ' throw, and the Catch then ends the reading of the whole file.
                  SName = Mid(S, 1, S.IndexOf("=") - 1)
                  SValue = Mid(S, S.IndexOf("=") + 2, Len(S)).Trim

                End If

                ' A section header leaves SName empty, so only key lines reach the Select blocks.
                If SName <> "" Then
                  ' Form
                  If UCase(Section) = "ME" Then

                    Select Case UCase(SName)

                      Case "LOCATION"

                        ' Explode fills TabData, and the next line reads it at once; the string
                        ' parts are converted to numbers implicitly, so a non-numeric part throws.
                        Explode(SValue, ",")
                        Me.Location = New Point(TabData(0), TabData(1))

                      Case "SIZE"

                        Explode(SValue, ",")
                        Me.Size = New Size(TabData(0), TabData(1))

                      Case "BACKCOLOR"

                        Explode(SValue, ",")
                        Me.BackColor = Color.FromArgb(TabData(0), TabData(1), TabData(2))

                      Case "PICTURE"

                        Sttrig = Cheminorg & "\" & SValue
                        If File.Exists(Sttrig) Then
                          Me.BackgroundImage = Image.FromFile(Sttrig)
                          Me.BackgroundImageLayout = ImageLayout.Stretch
                        End If

                      Case "DELAI"
                        TempsLatence = CInt(SValue)

                      Case "MODEEVOLUTION"
                        Evolution = CInt(SValue)

                      Case "CONSERVENOMS"

                        EffaceNoms = CInt(SValue)

                      Case "FINDEPARTIE"

                        Finish = CInt(SValue)

                    End Select

                  Else

                    Select Case UCase(SName)

                      Case "LOCATION"
                        Explode(SValue, ",")
                        ' Controls(Section) returns Nothing when no top-level control has that
                        ' name, and the assignment then throws, which ends the reading through the
                        ' Catch.
                        Me.Controls(Section).Location = New Point(TabData(0), TabData(1))

                      Case "SIZE"
                        Explode(SValue, ",")
                        Me.Controls(Section).Size = New Size(TabData(0), TabData(1))

                      Case "BORDERSTYLE"

                      Case "TEXTALIGN"

                      Case "FORECOLOR"
                        Explode(SValue, ",")
                        Me.Controls(Section).ForeColor = Color.FromArgb(TabData(0), TabData(1), TabData(2))

                      Case "BACKCOLOR"

                        ' For controls, a background of exactly 0,0,0 is read as transparent
                        ' rather than black.
                        If SValue.Trim = "0,0,0" Then
                          Me.Controls(Section).BackColor = Color.Transparent
                        Else
                          ' Couleur de fond
                          Explode(SValue.Trim, ",")
                          Me.Controls(Section).BackColor = Color.FromArgb(TabData(0), TabData(1), TabData(2))
                        End If

                      Case "BACKCOLOR1"
                        BC1 = SValue.Trim

                      Case "BACKCOLOR2"
                        BC2 = SValue.Trim

                      Case "BACKCOLOR3"
                        BC3 = SValue.Trim

                      Case "FORECOLOR0"
                        FCN = SValue.Trim

                      Case "FORECOLOR1"
                        FCA = SValue.Trim

                      Case "FORECOLOR2"
                        FCB = SValue.Trim

                      Case "FORECOLOR3"
                        FCC = SValue.Trim

                      Case "TEXT"
                        Controls(Section).Text = SValue
                      ' FONT takes "name,size,style"; GRAS gives bold, NORMAL gives regular, and
                      ' any other style word leaves StyleTexte at its default, which is Regular.
                      Case "FONT"
                        Dim PoliceTexte As Font
                        Dim StyleTexte As FontStyle
                        Explode(SValue, ",")
                        If UCase(TabData(2).Trim) = "GRAS" Then
                          StyleTexte = FontStyle.Bold
                        ElseIf UCase(TabData(2).Trim) = "NORMAL" Then
                          StyleTexte = FontStyle.Regular
                        End If

                        PoliceTexte = New Font(TabData(0).Trim, CInt(TabData(1)), StyleTexte)
                        Me.Controls(Section).Font = PoliceTexte

                        ' The font of the LBLSCORE1 section is also copied to the ScoreModif
                        ' control.
                        If UCase(Section) = "LBLSCORE1" Then
                          Me.Controls("ScoreModif").Font = PoliceTexte
                        End If

                    ' Gestion visibilité
                      Case "VISIBLE"
                        Me.Controls(Section).Visible = CBool(SValue)

                      Case "PICTURE"

                        If File.Exists(Cheminorg & "\" & SValue) Then
                          Me.Controls(Section).BackgroundImage = Image.FromFile(Cheminorg & "\" & SValue)
                          Me.Controls(Section).BackgroundImageLayout = ImageLayout.Stretch
                        End If

                      ' MOD, BACKCOLORC, FORCOLORC and FORMATNUMC take "index;value", so "3;Name"
                      ' stores Name in entry 3; the index must fit the ten-slot arrays sized in
                      ' Init.
                      Case "MOD"

                        Explode(SValue, ";")
                        ModesJeu(TabData(0)) = TabData(1).Trim

                      Case "BACKCOLORC"
                        Explode(SValue, ";")
                        BakColorMod(TabData(0)) = TabData(1).Trim

                      Case "FORCOLORC"
                        Explode(SValue, ";")
                        ForColorMod(TabData(0)) = TabData(1).Trim

                      Case "FORMATNUMC"
                        Explode(SValue, ";")
                        NbDecimales(TabData(0)) = TabData(1)

                      Case "FORCORRIG"
                        ForCor = SValue.Trim

                      Case "BAKCORRIG"
                        BacCor = SValue.Trim

                      ' PRESETMOD takes "combo;mode", with mode counted from 1 as in the MOD
                      ' entries; ChargeCbo subtracts one to get the list index.
                      Case "PRESETMOD"
                        Explode(SValue, ";")
                        PresetMod(TabData(0)) = CInt(TabData(1))


                    End Select

                  End If
                End If

              End If

            End If

          Loop Until S Is Nothing
        End Using

      End If

    Catch E As System.Exception
      ' The same message is shown whatever the error, and the settings read before it stay
      ' applied.
      MessageBox.Show("Une erreur est apparue à la lecture du fichier .ini!", "ERREUR", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Try

  End Sub

  ''' <summary>
  ''' Applies an "r,g,b" string to the named control, as a background for "fond" or as text colour
  ''' for "text"; any other subject changes nothing.
  ''' </summary>
  Private Sub InitColor(ByVal Objet As String, ByVal sujet As String, ByVal Couleur As String)

    Explode(Couleur, ",")
    If sujet = "fond" Then
      Me.Controls(Objet).BackColor = Color.FromArgb(TabData(0), TabData(1), TabData(2))
    ElseIf sujet = "text" Then
      Me.Controls(Objet).ForeColor = Color.FromArgb(TabData(0), TabData(1), TabData(2))
    End If

  End Sub

#End Region

#Region "Gestion du clavier"
  ''' <summary>
  ''' Handles keypad keys only while no name is being edited: digits build a series, Enter
  ''' validates, + and - adjust, * erases, and 0 and / also feed the Trigger5 sequence.
  ''' </summary>
  Private Sub Board_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress

    If ModifNom Then 'la saisie de noms se fait avec le pave sinon grosse confusion avec les raccourcis clavier
      Exit Sub
    End If

    ' Asc of the typed character selects the action; codes listed with an empty body do nothing,
    ' the same as any unlisted code.
    Select Case Asc(e.KeyChar)

      Case 8 'BackSpace
      Case 13 'Enter
        Validation()
      Case 27 'Escape
      Case 32 'Espace
      ' Asterisk erases the last digit typed.
      Case 42
        BsCompoSerie()
      Case 43 'Plus
        EvoScore(1)
      Case 45 'moins
        EvoScore(-1)
      Case 46 'SUPPRIMER
      Case 47 'Slash
        ToucheSlash()
      Case 48
        Touche0()
      Case 49
        ComposeSerie("1")
      Case 50
        ComposeSerie("2")
      Case 51
        ComposeSerie("3")
      Case 52
        ComposeSerie("4")
      Case 53
        ComposeSerie("5")
      Case 54
        ComposeSerie("6")
      Case 55
        ComposeSerie("7")
      Case 56
        ComposeSerie("8")
      Case 57
        ComposeSerie("9")
      Case 28
      Case 29
      Case 30
      Case 31
      Case 33
      Case 34
      Case 35
      Case 36
      Case 37
      Case 38
      Case 39
      Case 40
      Case 41
      Case 44

    End Select

  End Sub

  ''' <summary>
  ''' Appends a digit to the series being typed, unless the game is finished, and shows it in
  ''' LblEncour, or in LblCorrige while a correction is open.
  ''' </summary>
  Private Sub ComposeSerie(ByVal Chiffre As String)

    If FlagFinish Then
      Exit Sub
    End If
    ' Each digit resets the latency counter and restarts Timer1, so automatic validation comes
    ' TempsLatence ticks after the last digit, not the first one.
    CompteurLatence = 0
    Timer1.Start()
    SerieComposee &= Chiffre

    If Corrige = "" Then
      LblEncour.Text = SerieComposee
    Else
      LblCorrige.Text = SerieComposee
    End If
    JeuDemare = True
  End Sub

  ''' <summary>
  ''' Removes the last digit of the series, or of the correction entry while one is open; it does
  ''' not restart Timer1.
  ''' </summary>
  Private Sub BsCompoSerie()

    ' With no correction open, LblCorrige is empty; when it holds the "?" placeholder, one erase
    ' leaves it empty.
    If SerieComposee <> "" And LblCorrige.Text = "" Then 'BS sur le premier afficheur
      SerieComposee = Mid(SerieComposee, 1, SerieComposee.Length - 1)
      LblEncour.Text = SerieComposee
    ElseIf LblCorrige.Text <> "" Then
      LblCorrige.Text = Mid(LblCorrige.Text, 1, LblCorrige.Text.Length - 1)
      SerieComposee = LblCorrige.Text
    End If
  End Sub

  ''' <summary>
  ''' Fills the three mode lists from ModesJeu starting at index 1, stopping at the first unset
  ''' entry, since Nothing compares equal to "" in Visual Basic; MOD entries therefore need to be
  ''' numbered without gaps from 1.
  ''' </summary>
  Private Sub ChargeCbo()

    CboBox1.Items.Clear()
    CboBox2.Items.Clear()
    CboBox3.Items.Clear()
    i = 1
    Do While ModesJeu(i) <> ""
      CboBox1.Items.Add(ModesJeu(i).Trim)
      CboBox2.Items.Add(ModesJeu(i).Trim)
      CboBox3.Items.Add(ModesJeu(i).Trim)
      i += 1
    Loop
    InitColor("CboBox1", "fond", BakColorMod(1))
    InitColor("CboBox1", "text", ForColorMod(1))
    InitColor("CboBox2", "fond", BakColorMod(1))
    InitColor("CboBox2", "text", ForColorMod(1))
    InitColor("CboBox3", "fond", BakColorMod(1))
    InitColor("CboBox3", "text", ForColorMod(1))
    ' Setting SelectedIndex raises SelectedIndexChanged, which sets IndCbo and the combo colours
    ' for the preset mode; a missing preset gives -1, which leaves that list with no selection.
    CboBox1.SelectedIndex = PresetMod(1) - 1
    CboBox2.SelectedIndex = PresetMod(2) - 1
    CboBox3.SelectedIndex = PresetMod(3) - 1 '-1 a cause de l'offset ini

  End Sub

  ''' <summary>
  ''' Swaps names and distances between the two players on all three rows; scores and innings are
  ''' not touched.
  ''' </summary>
  Private Sub InverseJoueurs()

    For i = 1 To Repetmax
      Sttrig = i.ToString.Trim
      Dim Tampon As String = Me.Controls("LblNom1" & Sttrig).Text
      Me.Controls("LblNom1" & Sttrig).Text = Me.Controls("LblNom2" & Sttrig).Text
      Me.Controls("LblNom2" & Sttrig).Text = Tampon
      Tampon = Me.Controls("LblDist1" & Sttrig).Text
      Me.Controls("LblDist1" & Sttrig).Text = Me.Controls("LblDist2" & Sttrig).Text
      Me.Controls("LblDist2" & Sttrig).Text = Tampon
    Next

  End Sub
#End Region

#Region "Gestion des modes"

  Private Sub LblNom11_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblNom11.MouseDown
    If e.Button = Windows.Forms.MouseButtons.Right Then
      GestionMod("11")
    End If
  End Sub

  Private Sub LblNom12_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblNom12.MouseDown
    If e.Button = Windows.Forms.MouseButtons.Right Then
      GestionMod("12")
    End If
  End Sub

  Private Sub LblNom13_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblNom13.MouseDown
    If e.Button = Windows.Forms.MouseButtons.Right Then
      GestionMod("13")
    End If
  End Sub

  Private Sub LblNom21_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblNom21.MouseDown
    If e.Button = Windows.Forms.MouseButtons.Right Then
      GestionMod("21")
    End If
  End Sub

  Private Sub LblNom22_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblNom22.MouseDown
    If e.Button = Windows.Forms.MouseButtons.Right Then
      GestionMod("22")
    End If
  End Sub

  Private Sub LblNom23_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblNom23.MouseDown
    If e.Button = Windows.Forms.MouseButtons.Right Then
      GestionMod("23")
    End If
  End Sub

  ''' <summary>
  ''' Opens editing for one row's name and distance by laying the two text boxes exactly over its
  ''' labels; TxtMod is player digit then row digit, for example "21".
  ''' </summary>
  Private Sub GestionMod(ByVal TxtMod As String)

    ' Once a digit or +/- has been used, JeuDemare blocks any change to names and distances until
    ' the next Init.
    If JeuDemare Then
      Exit Sub
    End If
    ' If another row was being edited, its box contents are written back to its labels before the
    ' boxes move.
    If MemoModif <> "" Then
      Controls("LblNom" & MemoModif).Text = TxtBoxNom.Text
      Controls("LblDist" & MemoModif).Text = TxtBoxDist.Text
    End If

    With TxtBoxNom
      .Height = Controls("LblNom" & TxtMod).Height
      .Width = Controls("LblNom" & TxtMod).Width
      .Top = Controls("LblNom" & TxtMod).Top
      .Left = Controls("LblNom" & TxtMod).Left
      .Text = Controls("LblNom" & TxtMod).Text
      .Font = Controls("LblNom" & TxtMod).Font
      .Visible = True
      .Focus()
      .SelectAll()
    End With

    With TxtBoxDist
      .Height = Controls("LblDist" & TxtMod).Height
      .Width = Controls("LblDist" & TxtMod).Width
      .Top = Controls("LblDist" & TxtMod).Top
      .Left = Controls("LblDist" & TxtMod).Left
      .Text = Controls("LblDist" & TxtMod).Text
      .Font = Controls("LblDist" & TxtMod).Font
      .Visible = True
    End With

    ' Keyb is called before ModifNom is set because Keyb returns early when ModifNom is already
    ' True, so a second row edited in a row does not start another keyboard.
    MemoModif = TxtMod
    Keyb()
    ModifNom = True

  End Sub

#End Region

#Region "Evolutions scores"
  Private Sub ImgSwap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgSwap.Click
    InverseJoueurs()
  End Sub

  Private Sub ImgMoins_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgMoins.Click
    EvoScore(-1)
  End Sub

  Private Sub ImgPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgPlus.Click
    EvoScore(1)
  End Sub

  ''' <summary>
  ''' Adds Sens to the pending series in LblEncour, clamped at zero, and under Evolution 2 also to
  ''' the active score label; it does nothing once digits have been typed.
  ''' </summary>
  Private Sub EvoScore(ByVal Sens As Integer)

    If FlagFinish Then
      Exit Sub
    End If
    ' +/- and typed digits do not mix: with a series in progress the keys are ignored.
    If SerieComposee <> "" Then
      Exit Sub
    End If
    If LblEncour.Text = "" Then
      LblEncour.Text = "0"
    End If
    Sttrig = JoueurEnCours.ToString.Trim
    Sttrig2 = ModJeuActif(JoueurEnCours).ToString.Trim
    ' CUShort throws on text that is not a number from 0 to 65535, so the score and distance
    ' labels must hold such values.
    Dim Depart As Integer = CUShort(Controls("LblSco" & Sttrig & Sttrig2).Text)
    Dim Points As Integer
    Dim RetenuScor As Integer
    Dim Maxi As Integer = CUShort(Controls("LblDist" & Sttrig & Sttrig2).Text)
    Points = CInt(LblEncour.Text) + Sens
    If Points < 0 Then
      Points = 0
    End If

    ' The local Points shadows the Points field inside this method; Me.Points is not changed here.
    RetenuScor = Depart + Sens

    Select Case Evolution

      Case 1

        ' Evolution 1 refuses a step that would pass the target: with Depart 20, Maxi 25 and
        ' pending 5, +1 gives 26, so Points goes back to 5.
        If (Points + Depart) > Maxi Then
          Points = CInt(LblEncour.Text)
        End If

      Case 2

        ' Evolution 2 changes the score at once: with Depart 24 and Maxi 25, +1 gives 25 and
        ' pending goes from 5 to 6; with Depart already 25 the score stays 25 and pending stays 5.
        If RetenuScor < 0 Then
          RetenuScor = 0
          Points = 0
        End If

        If RetenuScor > Maxi Then
          RetenuScor = Maxi
          If Maxi = Depart Then
            Points = CInt(LblEncour.Text)
          End If
        End If
        ' Under Evolution 2 the label already holds the new score, which is why Validation with no
        ' typed series takes Scor as it stands.
        Controls("LblSco" & Sttrig & Sttrig2).Text = RetenuScor.ToString.Trim

      Case Else

    End Select
    LblEncour.Text = Points.ToString.Trim
    JeuDemare = True

  End Sub

#End Region

#Region "Validation"

  ''' <summary>
  ''' Records an inning for the active player and row, or applies an open correction, then updates
  ''' averages, colours, the player marker and the end-of-game state.
  ''' </summary>
  Private Sub Validation()

    ' A validation by hand ends the wait for the automatic one.
    Timer1.Stop()
    Sttrig = JoueurEnCours.ToString.Trim
    Sttrig2 = ModJeuActif(JoueurEnCours).ToString.Trim
    Dim Points As Integer
    Dim Scor As Integer = CUShort(Controls("LblSco" & Sttrig & Sttrig2).Text)
    Dim Maxi As Integer = CUShort(Controls("LblDist" & Sttrig & Sttrig2).Text)
    If LblEncour.Text = "" Then
      LblEncour.Text = "0"
    End If
    ' Empty LblEncour counts as 0, so a validation with nothing typed still records an inning with
    ' no points.
    Points = CUShort(LblEncour.Text)

    ' A correction skips this whole block, so it adds no inning and does not change the turn.
    If Corrige = "" And Not FlagFinish Then
      ' Player 1's first cell having no inning yet marks the first validation of the game: names
      ' are saved for a later Init and the swap image is hidden.
      If Reprises(1, 1) = 0 Then 'on est à la premiere validation

        If EffaceNoms = 2 Then
          GestionNoms("memo")
        End If

        ImgSwap.Visible = False

      End If

      ' The inning is counted before scoring, so MajMoy divides by a count that already includes
      ' this turn.
      Reprises(JoueurEnCours, ModJeuActif(JoueurEnCours)) += 1
      Controls("LblReprise" & Sttrig & Sttrig2).Text = Reprises(JoueurEnCours, ModJeuActif(JoueurEnCours)).ToString.Trim

      If Evolution = 1 Then

        ' Under Evolution 1 a total below the target adds the points and passes the turn; reaching
        ' or passing it caps the cell at Maxi and keeps the same player on his next row, or flags
        ' the finish after row 3.
        If (Points + Scor) < Maxi Then
          Controls("LblSco" & Sttrig & Sttrig2).Text = (Scor + Points).ToString.Trim
          Me.Points(JoueurEnCours, ModJeuActif(JoueurEnCours)) = Scor + Points
          MajMoy()
          If JoueurEnCours = 1 Then
            JoueurEnCours = 2
          Else
            JoueurEnCours = 1
          End If

        ElseIf (Points + Scor) >= Maxi Then
          Controls("LblSco" & Sttrig & Sttrig2).Text = Maxi.ToString.Trim
          Me.Points(JoueurEnCours, ModJeuActif(JoueurEnCours)) = Maxi
          MajMoy()
          ' The player is not switched here: on completing a row the same player goes on into the
          ' next one.
          If ModJeuActif(JoueurEnCours) < 3 Then
            ModJeuActif(JoueurEnCours) += 1
          ElseIf ModJeuActif(JoueurEnCours) = 3 Then
            FlagFinish = True
          End If
        End If

      ElseIf Evolution = 2 Then

        ' With a typed series the points are added; with none, under Evolution 2, the score label
        ' already changed by +/- is taken as the new score.
        If SerieComposee <> "" Then

          If (Points + Scor) >= Maxi Then
            Controls("LblSco" & Sttrig & Sttrig2).Text = Maxi.ToString.Trim
            Me.Points(JoueurEnCours, ModJeuActif(JoueurEnCours)) = Maxi
            MajMoy()
            If ModJeuActif(JoueurEnCours) < 3 Then
              ModJeuActif(JoueurEnCours) += 1
            ElseIf ModJeuActif(JoueurEnCours) = 3 Then
              FlagFinish = True
            End If
          Else
            Controls("LblSco" & Sttrig & Sttrig2).Text = (Points + Scor).ToString
            Me.Points(JoueurEnCours, ModJeuActif(JoueurEnCours)) = Points + Scor
            MajMoy()
            If JoueurEnCours = 1 Then
              JoueurEnCours = 2
            Else
              JoueurEnCours = 1
            End If
          End If

        ElseIf SerieComposee = "" Then

          ' For example Scor 25 with Maxi 25 after +/- caps the cell and moves the player to his
          ' next row.
          If Scor >= Maxi Then
            Controls("LblSco" & Sttrig & Sttrig2).Text = Maxi.ToString.Trim
            Me.Points(JoueurEnCours, ModJeuActif(JoueurEnCours)) = Maxi
            MajMoy()
            If ModJeuActif(JoueurEnCours) < 3 Then
              ModJeuActif(JoueurEnCours) += 1
            ElseIf ModJeuActif(JoueurEnCours) = 3 Then
              FlagFinish = True
            End If
          Else
            Controls("LblSco" & Sttrig & Sttrig2).Text = Scor.ToString
            Me.Points(JoueurEnCours, ModJeuActif(JoueurEnCours)) = Scor
            MajMoy()
            If JoueurEnCours = 1 Then
              JoueurEnCours = 2
            Else
              JoueurEnCours = 1
            End If
          End If
        End If

      End If

    End If

    ' After a turn change this second call computes the average of the new active player's cell;
    ' during a correction MajMoy uses the corrected cell instead.
    MajMoy()
    SerieComposee = ""
    ' A series typed before a correction stays shown.
    If Corrige = "" Then LblEncour.Text = ""
    ' ImgBlanc marks player 1's turn and ImgJaune player 2's.
    If JoueurEnCours = 1 Then
      ImgBlanc.Visible = True
      ImgJaune.Visible = False
    Else
      ImgBlanc.Visible = False
      ImgJaune.Visible = True
    End If

    If Corrige <> "" Then

      ' A correction is not applied once the game is finished.
      If FlagFinish Then
        Exit Sub
      End If

      Dim ScoreCorrige As Integer
      Dim Sco2Bak As Integer

      If Controls("LblCorrige").Text = "" Or Controls("LblCorrige").Text = "?" Then
        Controls("LblCorrige").Text = "0"
      End If
      ' Corrige holds the player digit then the row digit, so "12" is player 1, row 2.
      ScoreCorrige = CUShort(Controls("LblCorrige").Text)
      Sco2Bak = CUShort(Controls("LblSco" & Corrige).Text)
      Dim RangJ As Integer = CInt(Mid(Corrige, 2, 1))
      Dim Joueur As Integer = CInt(Mid(Corrige, 1, 1))
      Dim Sco1prec As Integer

      If RangJ < 3 Then
        Sco1prec = CUShort(Controls("LblSco" & Sttrig & (RangJ + 1)).Text)
      Else
        Sco1prec = Sco2Bak
      End If

      ' When the corrected cell belongs to the player whose turn it is and is his active row, a
      ' value above the current target is refused and the old score is put back in LblCorrige.
      If JoueurEnCours = Joueur Then

        If ModJeuActif(JoueurEnCours) = RangJ Then
          If ScoreCorrige > Maxi Then
            LblCorrige.Text = Controls("LblSco" & Corrige).Text
          Else
          End If

        ElseIf ModJeuActif(JoueurEnCours) > RangJ Then

          ' Correcting an earlier row moves that player back one row.
          If ScoreCorrige < CUShort(Controls("LblDist" & Corrige).Text) Then
          Else
          End If
          ' The step back is one row only, whatever the distance between the corrected row and the
          ' active one.
          ModJeuActif(JoueurEnCours) -= 1

        End If

      Else 'if joueurcartenotactif

        ' For the other player, a value above his row's distance is refused on his active row; on
        ' an earlier row, a value below that row's distance clears the next row's score to "00"
        ' and moves him back one row.
        If ModJeuActif(Joueur) = RangJ Then
          If ScoreCorrige > CUShort(Controls("LblDist" & Corrige).Text) Then
            LblCorrige.Text = Controls("LblSco" & Corrige).Text
          Else
          End If

        ElseIf ModJeuActif(Joueur) > RangJ Then
          If ScoreCorrige < CUShort(Controls("LblDist" & Corrige).Text) Then
            Dim s6 As String = Joueur.ToString & (CInt(Mid(Corrige, 2, 1)) + 1).ToString
            Controls("LblSco" & s6).Text = "00"
          Else
          End If
          ModJeuActif(Joueur) -= 1
        End If

      End If
      ' The value left in LblCorrige, either the typed one or the one put back after a refusal, is
      ' written to the label and to Points.
      Controls("LblSco" & Corrige).Text = LblCorrige.Text
      Me.Points(Joueur, RangJ) = CUShort(LblCorrige.Text)
      MajMoy()
    End If

    Corrige = ""
    ' After a correction, the series typed before it goes on from what LblEncour still shows.
    SerieComposee = If(LblEncour.Text = "0", "", LblEncour.Text)
    LblCorrige.Text = ""
    LblCorrige.Visible = False
    ActiveControl = LblEncour
    Evocolor()

    ' FlagFinish is set by completing row 3. Under Finish = 2, if player 1 completed it, player 2
    ' gets the turn and MemodeuxFin is set; the next validation then ends the game, whether it
    ' comes after a row 3 finish by player 2 or after a miss that hands the turn back to player 1.
    If FlagFinish Or MemodeuxFin Then
      If Finish = 1 Then
        FlagFinish = True
      ElseIf Finish = 2 Then

        If JoueurEnCours = 1 And Not MemodeuxFin Then
          JoueurEnCours = 2
          MemodeuxFin = True
          FlagFinish = False
          ImgBlanc.Visible = False
          ImgJaune.Visible = True
        Else
          FlagFinish = True
        End If

        Evocolor()

      End If
    End If

    If FlagFinish Then
      MessageBox.Show("PARTIE TERMINEE", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    Else
      ' Without AppliEnr, the sixth inning in any one cell shows the trial message and resets the
      ' board through Init.
      If Not AppliEnr And Reprises(JoueurEnCours, ModJeuActif(JoueurEnCours)) > NbRepMax Then
        MessageBox.Show("Fin de l'essai", "DEMONSTRATION TRIATHLON")
        Init()
      End If
    End If
  End Sub

  ''' <summary>
  ''' Copies every name and distance label into MemoJoueurs with "memo", or puts them back with
  ''' "remet"; any other value does nothing.
  ''' </summary>
  Private Sub GestionNoms(ByVal Act As String)

    For EqNum As Integer = 1 To 2
      Dim SEq As String = EqNum.ToString.Trim
      For JNum As Integer = 1 To 3
        Dim SJ As String = JNum.ToString.Trim
        If Act = "memo" Then
          MemoJoueurs(EqNum, JNum, 1) = Me.Controls("LblNom" & SEq & SJ).Text
          MemoJoueurs(EqNum, JNum, 2) = Me.Controls("LblDist" & SEq & SJ).Text
        ElseIf Act = "remet" Then
          Me.Controls("LblNom" & SEq & SJ).Text = MemoJoueurs(EqNum, JNum, 1)
          Me.Controls("LblDist" & SEq & SJ).Text = MemoJoueurs(EqNum, JNum, 2)
        End If
      Next
    Next

  End Sub

  ''' <summary>
  ''' Colours the six score labels by row state: rows done get BC3, the active row BC2 and rows to
  ''' come BC1. For text, player 1 uses FCA on his active row during his turn and FCN elsewhere, and
  ''' player 2 uses FCC and FCB. With ModJeuActif(1) = 2 and player 1 to play, LblSco11 gets FCN on
  ''' BC3, LblSco12 FCA on BC2 and LblSco13 FCN on BC1.
  ''' </summary>
  Private Sub Evocolor()

    Dim Indice As String
    For i = 1 To 3
      Indice = i.ToString.Trim
      If i < ModJeuActif(1) Then
        InitColor("LblSco1" & Indice, "text", FCN)
        InitColor("LblSco1" & Indice, "fond", BC3)
      End If
      If ModJeuActif(1) = i Then
        If JoueurEnCours = 1 Then
          InitColor("LblSco1" & Indice, "text", FCA)
        Else
          InitColor("LblSco1" & Indice, "text", FCN)
        End If
        InitColor("LblSco1" & Indice, "fond", BC2)
      End If
      If i > ModJeuActif(1) Then
        InitColor("LblSco1" & Indice, "text", FCN)
        InitColor("LblSco1" & Indice, "fond", BC1)
      End If
    Next

    For i = 1 To 3
      Indice = i.ToString.Trim
      If i < ModJeuActif(2) Then
        InitColor("LblSco2" & Indice, "text", FCB)
        InitColor("LblSco2" & Indice, "fond", BC3)
      End If
      If ModJeuActif(2) = i Then
        If JoueurEnCours = 2 Then
          InitColor("LblSco2" & Indice, "text", FCC)
        Else
          InitColor("LblSco2" & Indice, "text", FCB)
        End If
        InitColor("LblSco2" & Indice, "fond", BC2)
      End If
      If i > ModJeuActif(2) Then
        InitColor("LblSco2" & Indice, "text", FCB)
        InitColor("LblSco2" & Indice, "fond", BC1)
      End If
    Next

  End Sub

#Region "Moyennes"
  ''' <summary>
  ''' Writes points divided by innings to the LblMoyenne label of the active cell, or of the
  ''' corrected cell while a correction is open; for example 25 points over 10 innings gives 2.5,
  ''' shown as "2.50" with two decimals.
  ''' </summary>
  Private Sub MajMoy()

    Dim SJoueur As String = JoueurEnCours.ToString.Trim
    Dim SMod As String = ModJeuActif(JoueurEnCours).ToString.Trim
    Dim moy As Double
    ' During a correction the corrected value is divided by the innings of the corrected cell; a
    ' zero or "?" entry becomes "0" first.
    If Corrige <> "" Then
      SJoueur = Mid(Corrige, 1, 1)
      SMod = Mid(Corrige, 2, 1)
      If LblCorrige.Text = "" Or LblCorrige.Text = "?" Then
        LblCorrige.Text = "0"
      End If
      ' A zero average is left at 0 rather than computed, which also avoids dividing by a zero
      ' inning count.
      If CInt(LblCorrige.Text) > 0 Then
        If Reprises(CInt(SJoueur), CInt(SMod)) > 0 Then moy = CInt(LblCorrige.Text) / Reprises(CInt(SJoueur), CInt(SMod))
      Else
        If Points(JoueurEnCours, ModJeuActif(JoueurEnCours)) > 0 Then
          moy = Points(JoueurEnCours, ModJeuActif(JoueurEnCours)) / Reprises(JoueurEnCours, ModJeuActif(JoueurEnCours))
        End If
      End If
    Else
      If Points(JoueurEnCours, ModJeuActif(JoueurEnCours)) > 0 Then
        moy = Points(JoueurEnCours, ModJeuActif(JoueurEnCours)) / Reprises(JoueurEnCours, ModJeuActif(JoueurEnCours))
      End If
    End If
    ' The decimal count comes from the mode chosen in the combo of the active player's row: IndCbo
    ' gives the mode number, NbDecimales its decimals, and FormatMoy the matching format.
    Controls("LblMoyenne" & SJoueur & SMod).Text = String.Format(FormatMoy(NbDecimales(IndCbo(ModJeuActif(JoueurEnCours)))), moy).Trim

  End Sub
#End Region

  Private Sub LblSco11_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblSco11.MouseDown
    If e.Button = Windows.Forms.MouseButtons.Right Then
      ModCorrection("11")
    End If
  End Sub

  Private Sub LblSco12_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblSco12.MouseDown
    If e.Button = Windows.Forms.MouseButtons.Right Then
      ModCorrection("12")
    End If
  End Sub

  Private Sub LblSco13_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblSco13.MouseDown
    If e.Button = Windows.Forms.MouseButtons.Right Then
      ModCorrection("13")
    End If
  End Sub
  Private Sub LblSco21_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblSco21.MouseDown
    If e.Button = Windows.Forms.MouseButtons.Right Then
      ModCorrection("21")
    End If
  End Sub
  Private Sub LblSco22_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblSco22.MouseDown
    If e.Button = Windows.Forms.MouseButtons.Right Then
      ModCorrection("22")
    End If
  End Sub

  Private Sub LblSco23_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblSco23.MouseDown
    If e.Button = Windows.Forms.MouseButtons.Right Then
      ModCorrection("23")
    End If
  End Sub

  ''' <summary>
  ''' Opens a correction for one score cell, given as player digit then row digit, once play has
  ''' started and while the game is not finished.
  ''' </summary>
  Private Sub ModCorrection(ByVal pano As String)

    ' Before any digit or +/- has been used there is nothing to correct.
    If JeuDemare = False Then
      Exit Sub
    End If
    If FlagFinish Then
      Exit Sub
    End If
    ' Corrige being non-empty is what routes digits to LblCorrige and makes Validation and MajMoy
    ' work on this cell.
    Corrige = pano
    ' The correction starts from an empty entry; a series typed before it stays in LblEncour.
    SerieComposee = ""
    Timer1.Stop()

    With LblCorrige
      .Height = Controls("LblSco" & pano).Height
      .Width = Controls("LblSco" & pano).Width
      .Top = Controls("LblSco" & pano).Top
      .Left = Controls("LblSco" & pano).Left
      ' The "?" placeholder is treated as 0 by Validation and MajMoy if nothing is typed.
      .Text = "?"
      .Font = Controls("LblSco" & pano).Font
      .Visible = True
      .Focus()
    End With

    InitColor("LblCorrige", "fond", BacCor)
    InitColor("LblCorrige", "text", ForCor)

  End Sub
#End Region

#Region "Utilitaires"

  ''' <summary>
  ''' Splits chaine on sep into the shared TabData array, which callers read right after the call; a
  ''' value with no separator yields one element, so reading TabData(1) then throws.
  ''' </summary>
  Public Sub Explode(ByVal chaine As String, ByVal sep As String)

    TabData = Split(chaine, sep, , CompareMethod.Binary)

  End Sub

#End Region

#Region "Intervention du clavier"
  ''' <summary>
  ''' Toggles the on-screen keyboard while play has not started: the first click opens it, the next
  ''' one closes it, writes any open name edit back to its labels and hides the edit boxes.
  ''' </summary>
  Public Sub ImgClavier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgClavier.Click

    If JeuDemare Then
      Exit Sub
    End If

    ' ModifNom also stops Board_KeyPress from treating keys as scoring keys while text is typed.
    If Not ModifNom Then
      Keyb()
      ModifNom = True
    Else
      KeyClosing()
      ModifDonnee()
      ModifNom = False
      MemoModif = ""
      ImgClavier.Visible = False
      ActiveControl = LblEncour
    End If

  End Sub

  ''' <summary>
  ''' Writes the edit boxes back to the row named by MemoModif, if any, and hides both boxes.
  ''' </summary>
  Private Sub ModifDonnee()

    If MemoModif <> "" Then
      Controls("LblNom" & MemoModif).Text = TxtBoxNom.Text
      Controls("LblDist" & MemoModif).Text = TxtBoxDist.Text
    End If

    TxtBoxNom.Visible = False
    TxtBoxDist.Visible = False

  End Sub

#End Region

#Region "comboboxes"
  Private Sub CboBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboBox1.Click
    ActiveControl = LblEncour
  End Sub
  Private Sub CboBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboBox2.Click
    ActiveControl = LblEncour
  End Sub
  Private Sub CboBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboBox3.Click
    ActiveControl = LblEncour
  End Sub
  Private Sub Form1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
    If Not ModifNom Then ActiveControl = LblEncour Else TxtBoxNom.Focus()
  End Sub

  ''' <summary>
  ''' The list index is zero-based, while modes, colours and decimals are stored from 1, so choosing
  ''' the third entry (index 2) selects mode 3 and its BakColorMod(3) colours.
  ''' </summary>
  Private Sub CboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboBox1.SelectedIndexChanged
    i = CboBox1.SelectedIndex
    ' IndCbo is indexed by row, so both players use the mode chosen for the row they are on.
    IndCbo(1) = i + 1
    ChxMod(1, i + 1)
    ActiveControl = LblEncour
  End Sub

  Private Sub CboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboBox2.SelectedIndexChanged
    i = CboBox2.SelectedIndex
    IndCbo(2) = i + 1
    ChxMod(2, i + 1)
    ActiveControl = LblEncour
  End Sub

  Private Sub CboBox3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboBox3.SelectedIndexChanged
    i = CboBox3.SelectedIndex
    IndCbo(3) = i + 1
    ChxMod(3, i + 1)
    ActiveControl = LblEncour
  End Sub

  ''' <summary>
  ''' Colours combo Cbo with the background and text colours of mode ligne.
  ''' </summary>
  Private Sub ChxMod(ByVal Cbo As Integer, ByVal ligne As Integer)

    Sttrig = Cbo.ToString.Trim
    InitColor("CboBox" & Sttrig, "fond", BakColorMod(ligne))
    InitColor("CboBox" & Sttrig, "text", ForColorMod(ligne))

  End Sub
#End Region

#Region "Clavier affichable"
  ''' <summary>
  ''' Starts the on-screen keyboard and shows the keyboard image; it does nothing if editing is
  ''' already on.
  ''' </summary>
  Private Sub Keyb()

    ' Only called while ModifNom is False; both callers set ModifNom right after it.
    If ModifNom Then
      Exit Sub
    End If

    Dim OldValue As Long
    ' The presence of the x86 Program Files folder is taken as a sign of 64-bit Windows; if
    ' redirection cannot be turned off, the keyboard is not started but the image is still shown.
    If Directory.Exists("C:\Program Files (x86)") Then

      If Wow64DisableWow64FsRedirection(OldValue) Then

        Process.Start(osk)
        ' Redirection is turned back on straight after the start so later file access in this
        ' process goes through it as before.
        Wow64EnableWow64FsRedirection(OldValue)

      End If

    Else

      Process.Start(osk)

    End If

    ' ImgClavier is the control that closes the keyboard again through ImgClavier_Click.
    ImgClavier.Visible = True
  End Sub

  ''' <summary>
  ''' Kills every running process named osk, including one not started by this form.
  ''' </summary>
  Private Sub KeyClosing()

    Dim allProcess() As Process

    allProcess = Process.GetProcessesByName("osk")

    For i As Integer = 0 To allProcess.Length - 1

      With allProcess(i)

        If String.Compare(.ProcessName, "osk", True) = 0 Then
          .Kill()
        End If

      End With

    Next i

  End Sub
#End Region

#Region "Mod actif 10"
  ''' <summary>
  ''' With no series and no correction in progress, 0 does not start a series but counts toward the
  ''' Trigger5 sequence; a third 0 resets the count instead of adding to it.
  ''' </summary>
  Private Sub Touche0()

    ' As a result a series cannot begin with the digit 0.
    If SerieComposee = "" And Corrige = "" Then
      If Trigger5 = 2 Then
        Trigger5 = 0
        Timer5.Enabled = False
      Else
        Trigger5 += 1
        Timer5.Enabled = True
      End If
    Else
      ComposeSerie("0")
    End If

  End Sub

  Private Sub ToucheSlash()

    ' Trigger5 goes up on 0 and slash presses, and the Timer5 tick a second after the first press
    ' clears it. A slash that arrives while it equals 2 runs shutdown with "-s -t 3", which
    ' powers Windows off after three seconds.
    If Trigger5 = 2 Then
      Trigger5 = 0
      Timer5.Enabled = False

      Process.Start("C:\Windows\System32\shutdown.exe", "-s -t 3")

    Else
      Trigger5 += 1
      Timer5.Enabled = True
    End If
  End Sub
#End Region

#Region "Menus de bas"
  ''' <summary>
  ''' Counts ticks since the last digit and validates once the count equals TempsLatence; a DELAI of
  ''' 0 or less is never matched, so the timer keeps counting and no automatic validation happens.
  ''' </summary>
  Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick

    CompteurLatence += 1

    ' The timer is stopped and the count reset before Validation, which also stops Timer1 itself.
    If CompteurLatence = TempsLatence Then
      Timer1.Stop()
      CompteurLatence = 0
      Validation()
    End If

  End Sub

  ''' <summary>
  ''' Clears the Trigger5 count when the sequence is not completed in time.
  ''' </summary>
  Private Sub Timer5_Tick(sender As System.Object, e As System.EventArgs) Handles Timer5.Tick

    Trigger5 = 0
    Timer5.Enabled = False
  End Sub

  Private Sub ImaValid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImaValid.Click
    Validation()
  End Sub

  ''' <summary>
  ''' The keyboard is closed before the reset; Init also calls KeyClosing itself.
  ''' </summary>
  Private Sub ImgInit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgInit.Click
    KeyClosing()
    Init()
  End Sub

  Private Sub ImgQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgQuit.Click
    KeyClosing()
    Me.Close()
  End Sub

#End Region

End Class
