' Runs a score counter for two or three players: it tracks each player's total, the run being
' played, the best run, the number of innings ("reprises") and the average. Form1_Load checks
' registration through Secur and lists the Ini folder. Init then reloads layout and settings
' through Read_pool and resets all game state. Keys and image clicks build a run, either from
' typed digits or from +/- steps. Validation commits that run through ValideSerie into MemoScore,
' Histoscore and MaxSeri, then moves the frame bar to the next player. Sttrig and TabData are
' shared scratch fields, so any nested call overwrites them. Timer1 counts down the warm-up clock
' while LblTimer is visible; otherwise it auto-validates a typed run.
Imports System.Runtime.InteropServices
Imports System.IO


Public Class Form1

    ''' <summary>
    ''' Win32 calls that suspend and restore WOW64 file-system redirection, so this process can
    ''' start the System32 copy of osk.exe; oldvalue carries the saved state from the first call to
    ''' the second.
    ''' </summary>
    Private Declare Function Wow64DisableWow64FsRedirection Lib "kernel32" (ByRef oldvalue As Int64) As Boolean
    Private Declare Function Wow64EnableWow64FsRedirection Lib "kernel32" (ByRef oldvalue As Int64) As Boolean
    ''' <summary>
    ''' On-screen keyboard executable; Keyb starts it and KeyClosing kills every running instance by
    ''' process name.
    ''' </summary>
    Private ReadOnly osk As String = "C:\Windows\System32\osk.exe"
    ''' <summary>
    ''' 1-based index of the player whose frame bar is shown; only SelectCadre and Init change it.
    ''' </summary>
    Private JoueurEnCours As Integer
    Private PremierJoueur As Integer
    ''' <summary>
    ''' CompteurLatence counts one-second Timer1 ticks after a digit is typed; when it reaches
    ''' TempsLatence (DELAI in the ini), the typed run is validated automatically.
    ''' </summary>
    Private CompteurLatence As Integer
    Private TempsLatence As Integer
    ''' <summary>
    ''' Value of MODEEVOLUTION: 1 turns off average updates in Moyenne; 2 makes +/- steps show the
    ''' running total in the score label before validation.
    ''' </summary>
    Private EvoScor As Integer
    Private FormatMoy As String
    ''' <summary>
    ''' BC1 to BC3 hold "r,g,b" texts for the frame bars under each score, read by DessinCadre; BCF
    ''' keeps the BACKCOLOR0 text.
    ''' </summary>
    Private BC1 As String
    Private BC2 As String
    Private BC3 As String
    Private BCF As String
    ''' <summary>
    ''' Set label texts as loaded from the ini, restored when a set counter is clicked down to 0.
    ''' </summary>
    Private MemoLblSet1 As String
    Private MemoLblSet2 As String
    Private MemoLblSet3 As String
    ''' <summary>
    ''' 1 selects two-decimal averages (Formatmoy2), any other value selects three decimals
    ''' (Formatmoy3).
    ''' </summary>
    Private ModMoy As Integer
    ''' <summary>
    ''' Result of the last Explode call; many methods refill it, so read it right after the Explode
    ''' that filled it.
    ''' </summary>
    Private TabData() As String
    Private SerieComposee As String
    ''' <summary>
    ''' Inning count, raised only when player 1 commits a run, so players 2 and 3 share player 1's
    ''' inning number.
    ''' </summary>
    Private NombreReprises As Integer
    ''' <summary>
    ''' MaxSeri and MemoScore are indexed 1 to 3 by player and sized in Init; slot 0 stays unused.
    ''' </summary>
    Private MaxSeri() As Integer
    Private MemoScore() As Integer
    ''' <summary>
    ''' SeriEnCours becomes True once +/- has been used, so ValideSerie commits MaxSerieEnCours
    ''' instead of the typed digits.
    ''' </summary>
    Private SeriEnCours As Boolean
    Private MaxSerieEnCours As Integer
    ''' <summary>
    ''' Histoscore(player, inning) holds the run committed in that inning; Init sizes it to 4 x 101.
    ''' </summary>
    Private Histoscore(1, 1) As Integer
    ''' <summary>
    ''' LesTemps holds warm-up durations in seconds, filled from slot 1 up; TempsChau indexes the
    ''' one shown in LblTemps.
    ''' </summary>
    Private LesTemps() As String
    Private TempsChau As Integer

    Protected Friend Const Formatmoy2 = "{0:0.00}"
    Protected Friend Const Formatmoy3 = "{0:0.000}"
    Public Shared Property TxtFile() As String
    Public Shared Property PathImage() As String
    Public Shared Property PathIni() As String
    Public Shared Property PathFlag() As String
    Public Shared Property Cheminorg() As String
    Dim Sttrig As String
    ''' <summary>
    ''' Imagesel says which flag picture a CboFlag choice applies to (1 or 2, or 0 for none);
    ''' IndexIma1 and IndexIma2 remember each picture's last list index.
    ''' </summary>
    Dim Imagesel As Integer, IndexIma1 As Integer, IndexIma2 As Integer
    Dim NomSelJoueur As String
    ''' <summary>
    ''' FichiersIni holds names of files in the Ini folder; the first empty slot marks the end of
    ''' the list, and MemoIni indexes the file in use.
    ''' </summary>
    Dim FichiersIni() As String
    Dim MemoIni As Integer
    ''' <summary>
    ''' ScoMod is the player whose score is being edited; Modiflescore is True while the ScoreModif
    ''' box is open, which switches ActionImgClavier into commit mode.
    ''' </summary>
    Dim ScoMod As Integer
    Dim Modiflescore As Boolean
    ''' <summary>
    ''' Keyb does nothing while this is True; KeyClosing and Init clear it.
    ''' </summary>
    Dim Etalav As Boolean
    ''' <summary>
    ''' TanEchauff is the warm-up length for the next start, DecomptEchauff the seconds left, and
    ''' NbTempsEchau the comma list of lengths from TMPOHOT.
    ''' </summary>
    Dim TanEchauff As Integer
    Dim DecomptEchauff As Integer
    Dim NbTempsEchau As String
    ''' <summary>
    ''' In unregistered mode, play is reset once the turn returns to player 1 with more than this
    ''' many innings played.
    ''' </summary>
    Protected Friend Const NbRepMax As Integer = 5
    Dim AppliEnr As Boolean
    ''' <summary>
    ''' When True, Init keeps the current player names and set labels across the ini reload.
    ''' </summary>
    Dim ReInitZero As Boolean
    ''' <summary>
    ''' Trigger5 counts quick presses of 0 (with no digits typed) or "/"; both keys share this
    ''' counter, and Timer5 clears it.
    ''' </summary>
    Dim Trigger5 As Integer
    ''' <summary>
    ''' 2 or 3, set at the end of Init from LblScore2's visibility.
    ''' </summary>
    Dim NbJoueurs As Integer
    Dim KelNomClic As String
    ''' <summary>
    ''' Sets the folder paths from the startup path, checks registration through Secur, lists the
    ''' ini files and then builds the board through Init.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim I As Integer
        Dim SecondImgName As String
        Cheminorg = Application.StartupPath
        PathImage = Cheminorg & "\Images\"
        PathIni = Cheminorg & "\Ini\"
        PathFlag = Cheminorg & "\Flag\"

        Secur.RecupRepParent()

        AppliEnr = False

        ' If LectureFichier fails, End stops the application at once.
        If Secur.LectureFichier() Then
            ' The two keyed values are compared: equal means demo mode, and one more means
            ' registered mode. Three more leaves AppliEnr False, so it also runs as a demo.
            If Secur.Stringcle(Secur.Stringcle(517)) = Secur.Stringcle(517) Then
                AppliEnr = False
            ElseIf Secur.Stringcle(Secur.Stringcle(517)) = Secur.Stringcle(517) + 1 Then
                AppliEnr = True
                Secur.RecupCodes()
                SecondImgName = Secur.FnRead("MonCode")
                ' In registered mode, a Nothing code ends the program. A non-empty code other than
                ' "AAAAAAAA" must equal Secur.CodeBase, or the program ends; an empty code passes.
                If SecondImgName Is Nothing Then
                    End
                ElseIf SecondImgName.Length > 0 And SecondImgName <> "AAAAAAAA" Then
                    If SecondImgName <> Secur.CodeBase Then End
                End If
            ElseIf Secur.Stringcle(Secur.Stringcle(517)) = Secur.Stringcle(517) + 3 Then
            End If
        Else
            End
        End If

        Erase FichiersIni
        ' ReDim(10) gives slots 0 to 10, so room for eleven ini names; unused slots stay Nothing.
        ReDim FichiersIni(10)
        I = 0
        MemoIni = 0
        Dim di As New IO.DirectoryInfo(PathIni)
        Dim aryFi As IO.FileInfo() = di.GetFiles()
        Dim fi As IO.FileInfo
        For Each fi In aryFi

            FichiersIni(I) = fi.Name
            I = I + 1
        Next fi

        Init()

    End Sub
    ''' <summary>
    ''' Rebuilds the whole board: it reloads the current ini, clears scores and runs, lays out
    ''' frames and title overlays, and closes the on-screen keyboard. Read_pool must run before the
    ''' loops below, since it sets ModMoy, BC1 to BC3, NbTempsEchau and control visibility.
    ''' </summary>
    Private Sub Init()
        Erase MemoScore
        ReDim MemoScore(3)
        Erase MaxSeri
        ReDim MaxSeri(3)
        Erase Histoscore
        ReDim Histoscore(3, 100)
        Dim Set1, Set2, Set3 As String
        Dim TitreI1, TitreI2, TitreI3 As String
        Set1 = ""
        Set2 = ""
        Set3 = ""
        TitreI1 = ""
        TitreI2 = ""
        TitreI3 = ""

        ' Hidden while controls are moved and recoloured by the reload.
        Me.Visible = False
        ' Titles and set labels are saved before Read_pool overwrites them with the file's text,
        ' then put back after it.
        If ReInitZero Then
            TitreI1 = InfoTitre1.Text
            TitreI2 = InfoTitre2.Text
            TitreI3 = InfoTitre3.Text
            Set1 = LblSet1.Text
            Set2 = LblSet2.Text
            Set3 = LblSet3.Text
        End If

        ' Each call rereads the ini, so any change to the file shows up on every reset.
        TxtFile = PathIni & FichiersIni(MemoIni)
        Read_pool()

        If ReInitZero Then
            InfoTitre1.Text = TitreI1
            InfoTitre2.Text = TitreI2
            InfoTitre3.Text = TitreI3
            LblSet1.Text = Set1
            LblSet2.Text = Set2
            LblSet3.Text = Set3
        End If
        ReInitZero = False


        For Joueur = 1 To 3
            Sttrig = Joueur.ToString.Trim
            Me.Controls("LblScore" & Sttrig).Text = "0"
            Me.Controls("LblSerie" & Sttrig).Text = ""

            ' LblTitre overlays stay hidden until ActionImgClavier opens name editing.
            Me.Controls("LblTitre" & Sttrig).Enabled = False
            Me.Controls("LblTitre" & Sttrig).Visible = False
        Next

        ' Imagesel is reset before SelectedIndex is set below, so the resulting
        ' SelectedIndexChanged event changes no flag picture. The Flag folder needs at least one
        ' file for index 0 to exist.
        Imagesel = 0
        CboFlag.Items.Clear()
        Dim DossierFlag As New IO.DirectoryInfo(PathFlag)
        Dim Fichiers As IO.FileInfo() = DossierFlag.GetFiles()
        For Each ff As IO.FileInfo In Fichiers
            CboFlag.Items.Add(ff.Name)
        Next
        CboFlag.SelectedIndex = 0



        IndexIma1 = 0
        IndexIma2 = 0
        KelNomClic = "0"

        CompteurLatence = 0

        NombreReprises = 0
        LblNbReprises.Text = NombreReprises.ToString.Trim


        MaxSerieEnCours = 0

        ' The average format follows the ModMoy value just read from LblMoyenne1's text in the
        ' ini.
        If ModMoy = 1 Then FormatMoy = Formatmoy2 Else FormatMoy = Formatmoy3


        InitMoyen()

        SeriEnCours = False
        Modiflescore = False
        JoueurEnCours = 1
        PremierJoueur = 0
        TempsChau = 1

        SerieComposee = ""
        SeriEnCours = False
        MaxSerieEnCours = 0
        LblSer.Text = ""

        ' With TMPOHOT "300,600", TabData is {"300","600"}, LesTemps(1) is "300" and LesTemps(2)
        ' is "600", slot 0 stays empty, and the clock starts at 300 seconds.
        Explode(NbTempsEchau, ",")
        Erase LesTemps
        ReDim LesTemps(TabData.Count)

        For j = 1 To TabData.Count
            LesTemps(j) = TabData(j - 1)
        Next
        LblTemps.Text = LesTemps(1)
        DecomptEchauff = LesTemps(1)
        TanEchauff = DecomptEchauff
        Timer1.Interval = 1000
        Timer1.Stop()
        Trigger5 = 0
        Timer5.Interval = 1000
        Timer5.Stop()

        Etalav = False

        ' Closes any on-screen keyboard left open and clears Etalav.
        KeyClosing()


        ChargeLesNoms()

        CboNoms.Visible = False

        ' Copies the reloaded titles' geometry and look onto the overlays; DessinCadre then uses
        ' the score label positions the ini just set.
        DrawLblTitre()


        DessinCadre()

        ' Play always restarts with player 1.
        SelectCadre(1)

        Me.Visible = True
        ' The player count comes from LblScore2's visibility as left by the settings file, read
        ' once the form shows again (a control of a hidden form reads not visible). The designer
        ' hides it, so there are two players unless the file shows it.
        If LblScore2.Visible Then
            NbJoueurs = 3
        Else
            NbJoueurs = 2
            ' With two players, the second score column is hidden, so its title is hidden too.
            Me.Controls("InfoTitre2").Visible = False
        End If
        Me.Focus()
    End Sub


    ''' <summary>
    ''' Moves to the next ini file and reloads. With two files, MemoIni goes 0 to 1, then slot 2 is
    ''' Nothing, which compares equal to "", so it wraps to 0.
    ''' </summary>
    Private Sub ImgIni_Click(sender As Object, e As EventArgs) Handles ImgIni.Click

        MemoIni += 1
        If FichiersIni(MemoIni) = "" Then MemoIni = 0
        Init()
    End Sub

    ''' <summary>
    ''' Resets scores while keeping names and set labels.
    ''' </summary>
    Private Sub ZeroScore()
        ReInitZero = True
        Init()
    End Sub

    ''' <summary>
    ''' Puts a zero average in each player's label, in the current format and the culture's decimal
    ''' separator.
    ''' </summary>
    Private Sub InitMoyen()
        For I As UInt32 = 1 To 3
            Sttrig = I.ToString.Trim

            Me.Controls("LblMoyenne" & Sttrig).Text = String.Format(FormatMoy, 0).Trim
        Next
    End Sub

    ''' <summary>
    ''' Fills the name list from ListeJoueurs.txt, one name per line. Selecting index 0 raises
    ''' CboNoms_SelectedIndexChanged, which sets NomSelJoueur, so the file needs at least one line.
    ''' </summary>
    Private Sub ChargeLesNoms()
        Dim Nofi As New StreamReader(Cheminorg & "\ListeJoueurs.txt")
        CboNoms.Items.Clear()
        While Nofi.Peek <> -1
            CboNoms.Items.Add(Nofi.ReadLine())
        End While
        Nofi.Close()
        CboNoms.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Parses the ini in TxtFile: "[Name]" opens a section, "#" lines and lines under three
    ''' characters are skipped, and "Key=Value" lines set properties. Section ME targets the form;
    ''' any other section names a control looked up in Me.Controls. Any exception, such as a section
    ''' naming no control or a value that does not convert, shows one message and stops reading the
    ''' rest of the file.
    ''' </summary>
    Private Sub Read_pool()
        Dim Cle As String
        Dim Valeur As String
        Dim Section As String
        Dim Style As FontStyle

        Try

            If Not File.Exists(TxtFile) Then
                MessageBox.Show(TxtFile & " Absent !")
                Exit Sub
            End If

            Using monbuffer As IO.StreamReader = File.OpenText(TxtFile)
                Dim line As String
                Cle = ""
                Section = ""
                Valeur = ""
                ' The loop tests after the body, so the final Nothing from ReadLine also passes
                ' through; Len(Nothing) is 0, so it is skipped.
                Do

                    Cle = ""
                    Valeur = ""
                    line = monbuffer.ReadLine()

                    If Len(line) > 2 Then

                        If Mid(line, 1, 1) <> "#" Then
                            If Mid(line, 1, 1) = "[" Then
                                ' For "[LblScore1]", IndexOf("]") is 10, and Mid(line, 2, 9) gives
                                ' "LblScore1".
                                Section = Mid(line, 2, line.IndexOf("]") - 1)
                            Else
                                ' For "Size=53,16", IndexOf("=") is 4, giving the key "Size" and
                                ' the value "53,16". A space before "=" is trimmed off the key.
                                Cle = Mid(line, 1, line.IndexOf("=")).Trim
                                ' A line with no "=" makes IndexOf return -1, and Mid with a
                                ' negative length throws, which ends the read through the Catch.
                                Valeur = Mid(line, line.IndexOf("=") + 2, Len(line))
                            End If
                            ' Section header lines leave Cle empty, so nothing is applied for
                            ' them.
                            If Cle <> "" Then
                                If UCase(Section) = "ME" Then

                                    Select Case UCase(Cle)
                                        Case "LOCATION"
                                            Explode(Valeur, ",")
                                            ' TabData entries are strings, converted implicitly to
                                            ' Integer for Point, Size and FromArgb.
                                            Me.Location = New Point(TabData(0), TabData(1))
                                        Case "SIZE"
                                            Explode(Valeur, ",")
                                            Me.Size = New Size(TabData(0), TabData(1))

                                        Case "BACKCOLOR"
                                            Explode(Valeur, ",")
                                            Me.BackColor = Color.FromArgb(TabData(0), TabData(1), TabData(2))

                                        Case "PICTURE"
                                            Sttrig = Cheminorg & "\" & Valeur
                                            If File.Exists(Sttrig) Then
                                                Me.BackgroundImage = Image.FromFile(Sttrig)
                                                Me.BackgroundImageLayout = ImageLayout.Stretch
                                            End If
                                        Case "DELAI"
                                            TempsLatence = Valeur
                                        Case "MODEEVOLUTION"
                                            EvoScor = Valeur
                                        Case "TMPOHOT"
                                            NbTempsEchau = Valeur
                                    End Select
                                Else
                                    Select Case UCase(Cle)
                                        Case "LOCATION"
                                            Explode(Valeur, ",")
                                            Me.Controls(Section).Location = New Point(TabData(0), TabData(1))
                                        Case "SIZE"
                                            Explode(Valeur, ",")
                                            Me.Controls(Section).Size = New Size(TabData(0), TabData(1))
                                        Case "BORDERSTYLE"
                                            If Me.Controls(Section).Name = "InfoTitre1" Then
                                                If Valeur = "None" Then InfoTitre1.BorderStyle = BorderStyle.None
                                                If Valeur = "FixedSingle" Then InfoTitre1.BorderStyle = BorderStyle.FixedSingle
                                                If Valeur = "Fixed3D" Then InfoTitre1.BorderStyle = BorderStyle.Fixed3D
                                            End If
                                            If Me.Controls(Section).Name = "InfoTitre2" Then
                                                If Valeur = "None" Then InfoTitre2.BorderStyle = BorderStyle.None
                                                If Valeur = "FixedSingle" Then InfoTitre2.BorderStyle = BorderStyle.FixedSingle
                                                If Valeur = "Fixed3D" Then InfoTitre2.BorderStyle = BorderStyle.Fixed3D
                                            End If
                                            If Me.Controls(Section).Name = "InfoTitre3" Then
                                                If Valeur = "None" Then InfoTitre3.BorderStyle = BorderStyle.None
                                                If Valeur = "FixedSingle" Then InfoTitre3.BorderStyle = BorderStyle.FixedSingle
                                                If Valeur = "Fixed3D" Then InfoTitre3.BorderStyle = BorderStyle.Fixed3D
                                            End If

                                        Case "TEXTALIGN"
                                            If Me.Controls(Section).Name = "InfoTitre1" Then
                                                If Valeur = "Left" Then
                                                    InfoTitre1.TextAlign = ContentAlignment.TopLeft
                                                ElseIf Valeur = "Right" Then
                                                    InfoTitre1.TextAlign = ContentAlignment.TopRight
                                                ElseIf Valeur = "Center" Then
                                                    InfoTitre1.TextAlign = ContentAlignment.TopCenter
                                                End If
                                            End If

                                            If Me.Controls(Section).Name = "InfoTitre2" Then
                                                If Valeur = "Left" Then
                                                    InfoTitre2.TextAlign = ContentAlignment.TopLeft
                                                ElseIf Valeur = "Right" Then
                                                    InfoTitre2.TextAlign = ContentAlignment.TopRight
                                                ElseIf Valeur = "Center" Then
                                                    InfoTitre2.TextAlign = ContentAlignment.TopCenter
                                                End If
                                            End If

                                            If Me.Controls(Section).Name = "InfoTitre3" Then
                                                If Valeur = "Left" Then
                                                    InfoTitre3.TextAlign = ContentAlignment.TopLeft
                                                ElseIf Valeur = "Right" Then
                                                    InfoTitre3.TextAlign = ContentAlignment.TopRight
                                                ElseIf Valeur = "Center" Then
                                                    InfoTitre3.TextAlign = ContentAlignment.TopCenter
                                                End If
                                            End If
                                        Case "BACKCOLOR"
                                            ' "0,0,0" means a transparent background rather than
                                            ' black.
                                            If Valeur.Trim = "0,0,0" Then
                                                Me.Controls(Section).BackColor = Color.Transparent
                                            Else
                                                Explode(Valeur.Trim, ",")
                                                Me.Controls(Section).BackColor = Color.FromArgb(TabData(0), TabData(1), TabData(2))
                                            End If
                                        ' These four colours are only stored here; DessinCadre
                                        ' applies BACKCOLOR1 to BACKCOLOR3 to the frame bars.
                                        Case "BACKCOLOR0"
                                            BCF = Valeur.Trim
                                        Case "BACKCOLOR1"
                                            BC1 = Valeur.Trim
                                        Case "BACKCOLOR2"
                                            BC2 = Valeur.Trim
                                        Case "BACKCOLOR3"
                                            BC3 = Valeur.Trim
                                        Case "FORECOLOR"
                                            Explode(Valeur, ",")
                                            Me.Controls(Section).ForeColor = Color.FromArgb(TabData(0), TabData(1), TabData(2))
                                        Case "TEXT"
                                            Me.Controls(Section).Text = Valeur
                                            If UCase(Section) = "LBLSET1" Then MemoLblSet1 = Valeur
                                            If UCase(Section) = "LBLSET2" Then MemoLblSet2 = Valeur
                                            If UCase(Section) = "LBLSET3" Then MemoLblSet3 = Valeur

                                            ' The average format is inferred from LblMoyenne1's
                                            ' text: exactly "0,00" selects two decimals, any other
                                            ' text selects three.
                                            If Me.Controls(Section).Name = "LblMoyenne1" Then
                                                If Valeur = "0,00" Then
                                                    ModMoy = 1
                                                Else
                                                    ModMoy = 2
                                                End If
                                            End If
                                        Case "FONT"
                                            Explode(Valeur, ",")

                                            ' A FONT value looks like "Arial,24,Gras". A third
                                            ' field other than GRAS or NORMAL keeps the style of
                                            ' the previous FONT line in this read, or Regular if
                                            ' there was none.
                                            If UCase(TabData(2).Trim) = "GRAS" Then
                                                Style = FontStyle.Bold
                                            ElseIf UCase(TabData(2).Trim) = "NORMAL" Then
                                                Style = FontStyle.Regular
                                            End If

                                            Dim fnt As New Font(TabData(0).Trim, CInt(TabData(1)), Style)
                                            Me.Controls(Section).Font = fnt
                                            ' The score edit box takes LblScore1's font so an
                                            ' edited score looks the same as the label it covers.
                                            If UCase(Section) = "LBLSCORE1" Then Me.Controls("ScoreModif").Font = fnt

                                        Case "VISIBLE"
                                            ' The text "True" or "False" converts implicitly to
                                            ' Boolean.
                                            Me.Controls(Section).Visible = Valeur

                                        Case "PICTURE"
                                            If File.Exists(Cheminorg & "\" & Valeur) Then
                                                Me.Controls(Section).BackgroundImage = Image.FromFile(Cheminorg & "\" & Valeur)
                                                Me.Controls(Section).BackgroundImageLayout = ImageLayout.Stretch
                                            End If
                                    End Select
                                End If
                            End If
                        End If
                    End If
                Loop While line IsNot Nothing
            End Using
        Catch ex As Exception
            MessageBox.Show("Défaut à la lecture du .Ini", "ERREUR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Draws a 5-pixel bar under each score label, half the label's width and centred. For a label
    ''' with Left 100 and Width 200, the bar is 100 wide and starts at 100 + 100 / 2 = 150.
    ''' </summary>
    Private Sub DessinCadre()
        Dim Couleur As String = "0,0,0"
        For I As UInt32 = 1 To 3
            Sttrig = I.ToString.Trim
            With Me.Controls("LblScorecadre" & Sttrig)
                .Height = 5
                .Width = Convert.ToInt16(Me.Controls("LblScore" & Sttrig).Width / 2)
                ' Reads the bar width already set on the line above, so these two steps must stay
                ' in this order.
                .Left = Convert.ToInt16(Me.Controls("LblScore" & Sttrig).Left + Me.Controls("LblScorecadre" & Sttrig).Width / 2)
                .Top = Me.Controls("LblScore" & Sttrig).Top + Me.Controls("LblScore" & Sttrig).Height
                .Text = ""

                Select Case I
                    Case 1
                        Couleur = BC1
                    Case 2
                        Couleur = BC2
                    Case 3
                        Couleur = BC3
                End Select

                ' Explode refills the shared TabData, which FromArgb reads at once.
                Explode(Couleur, ",")
                .BackColor = Color.FromArgb(TabData(0), TabData(1), TabData(2))
            End With
        Next

    End Sub

    ''' <summary>
    ''' Copies each title's text, position, colours and font onto its LblTitre overlay, so the
    ''' overlay sits exactly over the title during editing.
    ''' </summary>
    Private Sub DrawLblTitre()
        For I As UInt32 = 1 To 3
            Sttrig = I.ToString.Trim
            With Me.Controls("LblTitre" & Sttrig)
                .Text = Me.Controls("InfoTitre" & Sttrig).Text
                .Width = Me.Controls("InfoTitre" & Sttrig).Width
                .Left = Me.Controls("InfoTitre" & Sttrig).Left
                .Top = Me.Controls("InfoTitre" & Sttrig).Top
                .Height = Me.Controls("InfoTitre" & Sttrig).Height
                .BackColor = Me.Controls("InfoTitre" & Sttrig).BackColor
                .ForeColor = Me.Controls("InfoTitre" & Sttrig).ForeColor
                .Font = Me.Controls("InfoTitre" & Sttrig).Font
            End With
        Next

    End Sub

    ''' <summary>
    ''' Maps keys to actions: Enter validates, Esc opens the on-screen keyboard, + and - step the
    ''' run, digits compose it, and 0 and "/" also count multi-press commands. All keys are ignored
    ''' while the warm-up clock is shown. The other listed codes do nothing.
    ''' </summary>
    Private Sub Board_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        If LblTimer.Visible Then Exit Sub
        Select Case Asc(e.KeyChar)

            Case 8

            Case 13
                Validation()
            Case 27
                Keyb()

            Case 32


            Case 42

            Case 43
                Plusunencours()


            Case 45
                Moinsunencours()

            Case 46


            Case 47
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
    ''' Commits the current run, then passes the turn: 1 goes to 2 (or to 3 when LblScore2 is
    ''' hidden), 2 goes to 3, and 3 goes to 1. In demo mode with two players, player 1's sixth run
    ''' makes NombreReprises 6; when player 3 then validates and the turn returns to 1, 6 &gt; 5
    ''' ends the trial.
    ''' </summary>
    Private Sub Validation()

        If PremierJoueur = 0 Then PremierJoueur = JoueurEnCours
        ValideSerie()
        Timer1.Stop()
        CompteurLatence = 0
        If JoueurEnCours = 3 Then
            SelectCadre(1)
        ElseIf JoueurEnCours = 1 Then
            If LblScore2.Visible Then SelectCadre(2) Else SelectCadre(3)
        ElseIf JoueurEnCours = 2 Then
            SelectCadre(3)
        End If
        If Not AppliEnr And NombreReprises > NbRepMax And JoueurEnCours = 1 Then
            MessageBox.Show("Fin de l'essai", "DEMONSTRATION COMPTEUR")
            Init()
        End If
    End Sub

    ''' <summary>
    ''' Outside a typed run, 0 counts presses toward a reset; once digits are typed, it is just a
    ''' digit, so "10" can be entered.
    ''' </summary>
    Private Sub Touche0()

        If SerieComposee = "" Then
            ' A reset needs Trigger5 to be 2 before this press. Timer5 clears it a second after
            ' the first press, so the presses must come quickly.
            If Trigger5 = 2 Then
                Trigger5 = 0
                Timer5.Enabled = False
                ZeroScore()
            Else
                Trigger5 += 1
                Timer5.Enabled = True
            End If

        Else
            ComposeSerie("0")
        End If

    End Sub

    ''' <summary>
    ''' Writes score / innings for one player. The score is read back from the label text, so with
    ''' EvoScor 2 it includes an uncommitted run. With score 45 after 10 innings, the average is
    ''' 4.5, shown as "4.50" or "4,50" depending on culture. An index of 0 (ScoMod before any edit)
    ''' returns at once.
    ''' </summary>
    Private Sub Moyenne(ByVal Index As Integer)
        Dim ScoreCalc As Integer
        Dim Ajust As Integer
        Dim Moy As Single


        If NombreReprises = 0 Or EvoScor = 1 Or Index = 0 Then Exit Sub
        Ajust = 0
        Sttrig = Index.ToString.Trim
        Try
            ' If the label text does not convert, ScoreCalc stays 0.
            ScoreCalc = Me.Controls("LblScore" & Sttrig).Text
        Catch ex As Exception

        End Try

        If Index = JoueurEnCours Then
            If EvoScor = 2 And JoueurEnCours = 1 And NombreReprises = 0 Then
                Ajust = 1
            Else
                Ajust = 0
            End If
        End If

        Moy = Convert.ToSingle(ScoreCalc / (NombreReprises + Ajust))

        Me.Controls("LblMoyenne" & Sttrig).Text = String.Format(FormatMoy, Moy).Trim

    End Sub


    ''' <summary>
    ''' Starts Timer1 for auto-validation; CompteurLatence is not reset here, so the delay runs from
    ''' the first digit, not the last.
    ''' </summary>
    Private Sub ComposeSerie(ByVal Chiffre As String)
        Timer1.Start()
        SerieComposee += Chiffre

        Me.Controls("LblSer").Text = SerieComposee
    End Sub


    ''' <summary>
    ''' Turns the pending run into the player's new total. Typed digits are used unless SeriEnCours
    ''' says +/- built it. The total must stay below 1000: with 990 and a typed 15, 1005 is refused,
    ''' so the total stays 990 and the run counts as 0.
    ''' </summary>
    Private Sub ValideSerie()

        Dim ScoreCalc As Integer
        Dim SerieCalc As Integer
        Sttrig = JoueurEnCours.ToString.Trim

        If Not SeriEnCours Then
            If SerieComposee = "" Or SerieComposee = Nothing Then SerieComposee = "0"
            ' Only digits reach SerieComposee, so this implicit conversion holds; "07" gives 7.
            SerieCalc = SerieComposee
            If MemoScore(JoueurEnCours) + SerieCalc < 1000 Then
                ScoreCalc = MemoScore(JoueurEnCours) + SerieCalc
                If ScoreCalc < 0 Then ScoreCalc = 0
            Else
                ScoreCalc = MemoScore(JoueurEnCours)
                SerieCalc = 0
            End If
        ElseIf SeriEnCours Then
            If MemoScore(JoueurEnCours) + MaxSerieEnCours < 1000 Then
                ScoreCalc = MemoScore(JoueurEnCours) + MaxSerieEnCours
                SerieCalc = MaxSerieEnCours
            Else
                ScoreCalc = MemoScore(JoueurEnCours)
            End If
        End If


        MemoScore(JoueurEnCours) = ScoreCalc

        Me.Controls("LblScore" & Sttrig).Text = ScoreCalc.ToString.Trim

        ' The inning advances before Histoscore is written, so player 1's first run lands at
        ' inning 1, and players 2 and 3 reuse that same index.
        If JoueurEnCours = 1 Then NombreReprises += 1

        LblNbReprises.Text = NombreReprises.ToString.Trim

        Histoscore(JoueurEnCours, NombreReprises) = SerieCalc
        If MaxSeri(JoueurEnCours) < SerieCalc Then MaxSeri(JoueurEnCours) = SerieCalc
        Me.Controls("LblSerie" & Sttrig).Text = MaxSeri(JoueurEnCours).ToString.Trim

        ' The average is updated after the new total is in the label, since Moyenne reads the
        ' label.
        Moyenne(JoueurEnCours)

        SerieComposee = ""

        SeriEnCours = False

        MaxSerieEnCours = 0
        LblSer.Text = ""
    End Sub

    ''' <summary>
    ''' Left click picks this player only when no +/- run is pending; right click opens score
    ''' editing.
    ''' </summary>
    Private Sub LblScore1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblScore1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If MaxSerieEnCours = 0 Then SelectCadre(1)
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            ScoMod = 1
            GestionMod()
        End If
    End Sub

    Private Sub LblScore2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblScore2.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If MaxSerieEnCours = 0 Then SelectCadre(2)
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            ScoMod = 2
            GestionMod()
        End If

    End Sub
    Private Sub LblScore3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblScore3.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If MaxSerieEnCours = 0 Then SelectCadre(3)
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            ScoMod = 3
            GestionMod()
        End If

    End Sub


    ''' <summary>
    ''' Lays the ScoreModif box over the chosen score label with its text selected, then opens the
    ''' on-screen keyboard. The edit is committed in ActionImgClavier, which checks Modiflescore.
    ''' </summary>
    Private Sub GestionMod()

        Sttrig = ScoMod.ToString.Trim
        With ScoreModif
            .Height = Me.Controls("LblScore" & Sttrig).Height
            .Width = Me.Controls("LblScore" & Sttrig).Width
            .Top = Me.Controls("LblScore" & Sttrig).Top
            .Left = Me.Controls("LblScore" & Sttrig).Left
            .Text = Me.Controls("LblScore" & Sttrig).Text
            .Visible = True
            .Focus()
            .SelectAll()
        End With
        Modiflescore = True
        Keyb()
    End Sub


    ''' <summary>
    ''' Only checks that the typed text is an integer and warns if not; the value is applied later
    ''' in ActionImgClavier.
    ''' </summary>
    Private Sub ScoreModif_TextChanged(sender As System.Object, e As System.EventArgs) Handles ScoreModif.TextChanged
        Dim WScore As Integer
        Sttrig = ScoMod.ToString.Trim
        Try

            WScore = Me.Controls("ScoreModif").Text

        Catch ex As Exception

            MessageBox.Show("Votre saisie est incorrecte !", "ERREUR")
        End Try

    End Sub

    ''' <summary>
    ''' Hides all three frame bars, then shows only the chosen player's bar, so exactly one bar is
    ''' visible. LblSer takes that player's score colour.
    ''' </summary>
    Private Sub SelectCadre(ByVal Index As Integer)

        Me.Controls("LblScorecadre1").Visible = False
        Me.Controls("LblScorecadre2").Visible = False
        Me.Controls("LblScorecadre3").Visible = False
        JoueurEnCours = Index
        Sttrig = JoueurEnCours.ToString.Trim
        Me.Controls("LblScorecadre" & Sttrig).Visible = True
        Me.Controls("LblSer").ForeColor = Me.Controls("LblScore" & Sttrig).ForeColor
    End Sub

    ''' <summary>
    ''' Left click adds a set, right click removes one; when the count reaches 0, the label shows
    ''' the ini's original text again. The same rule holds for LblSet2 and LblSet3 below.
    ''' </summary>
    Private Sub LblSet1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblSet1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            LblSet1.Text = IncrSet(LblSet1.Text, 1)
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            LblSet1.Text = IncrSet(LblSet1.Text, -1)
        End If
        If LblSet1.Text = "0" Then LblSet1.Text = MemoLblSet1
    End Sub


    Private Sub LblSet2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblSet2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            LblSet2.Text = IncrSet(LblSet2.Text, 1)
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            LblSet2.Text = IncrSet(LblSet2.Text, -1)
        End If
        If LblSet2.Text = "0" Then LblSet2.Text = MemoLblSet2
    End Sub
    Private Sub LblSet3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblSet3.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            LblSet3.Text = IncrSet(LblSet3.Text, 1)
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            LblSet3.Text = IncrSet(LblSet3.Text, -1)
        End If
        If LblSet3.Text = "0" Then LblSet3.Text = MemoLblSet3
    End Sub

    ''' <summary>
    ''' Adds AjouretirUn to a set count. Text that is not a number counts as 0, so "Set" becomes 1.
    ''' The result never goes below 0.
    ''' </summary>
    Private Function IncrSet(ByVal ValSet As String, ByVal AjouretirUn As Integer) As String
        Dim Valeur As Integer
        Try
            Dim Essai As Integer = ValSet
        Catch ex As Exception
            ValSet = "0"
        End Try
        Valeur = CInt(ValSet) + AjouretirUn
        If Valeur < 0 Then Valeur = 0
        Return Valeur.ToString.Trim

    End Function
    Private Sub LblMoyenne1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblMoyenne1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then Rotmoyenne()
    End Sub
    Private Sub LblMoyenne2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblMoyenne2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then Rotmoyenne()
    End Sub

    Private Sub LblMoyenne3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblMoyenne3.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then Rotmoyenne()
    End Sub
    ''' <summary>
    ''' Toggles between two and three decimals and reformats every average. "." is replaced by ","
    ''' before conversion, so, for example, "4.50" parses as 4.5 under a culture that uses a comma
    ''' as its decimal separator.
    ''' </summary>
    Private Sub Rotmoyenne()
        Dim mm As Single

        If ModMoy = 1 Then
            ModMoy = 2
            FormatMoy = Formatmoy3
        Else
            ModMoy = 1
            FormatMoy = Formatmoy2
        End If
        For I As UInt32 = 1 To 3
            Sttrig = I.ToString.Trim
            mm = Convert.ToSingle(Me.Controls("LblMoyenne" & Sttrig).Text.Replace(".", ","))
            Me.Controls("LblMoyenne" & Sttrig).Text = String.Format(FormatMoy, mm).Trim
        Next


    End Sub

    ''' <summary>
    ''' Right click toggles name editing; left click, while the name list is open, puts the chosen
    ''' name in this title.
    ''' </summary>
    Private Sub InfoTitre1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles InfoTitre1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ActionImgClavier()
        ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
            If CboNoms.Visible Then InfoTitre1.Text = NomSelJoueur

        End If
    End Sub
    Private Sub InfoTitre2_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles InfoTitre2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ActionImgClavier()
        ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
            If CboNoms.Visible Then InfoTitre2.Text = NomSelJoueur
        End If
    End Sub
    Private Sub InfoTitre3_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles InfoTitre3.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ActionImgClavier()
        ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
            If CboNoms.Visible Then InfoTitre3.Text = NomSelJoueur

        End If
    End Sub


    ''' <summary>
    ''' Gives the overlay focus when clicked.
    ''' </summary>
    Private Sub LblTitre1_Click(sender As System.Object, e As System.EventArgs) Handles LblTitre1.Click
        LblTitre1.Focus()
    End Sub
    Private Sub LblTitre2_Click(sender As System.Object, e As System.EventArgs) Handles LblTitre2.Click
        LblTitre2.Focus()
    End Sub
    Private Sub LblTitre3_Click(sender As System.Object, e As System.EventArgs) Handles LblTitre3.Click
        LblTitre3.Focus()
    End Sub
    ''' <summary>
    ''' Adds 1 to the pending run unless the total would pass 1000: from a total of 998, the run
    ''' goes to 1 and then 2, and stops there.
    ''' </summary>
    Private Sub Plusunencours()

        If MemoScore(JoueurEnCours) + MaxSerieEnCours < 1000 Then MaxSerieEnCours += 1

        Me.Controls("LblSer").Text = MaxSerieEnCours.ToString.Trim
        SeriEnCours = True

        ' With EvoScor 2, the label shows total plus run before validation, and the average
        ' follows it.
        If EvoScor = 2 Then
            Me.Controls("LblScore" & JoueurEnCours.ToString.Trim).Text = (MemoScore(JoueurEnCours) + MaxSerieEnCours).ToString.Trim
            Moyenne(JoueurEnCours)
        End If

    End Sub

    ''' <summary>
    ''' Lowers the pending run, but not below 0. SeriEnCours is set even at 0, so validating now
    ''' commits this 0 rather than typed digits.
    ''' </summary>
    Private Sub Moinsunencours()

        If MaxSerieEnCours > 0 Then
            MaxSerieEnCours -= 1
            Me.Controls("LblSer").Text = MaxSerieEnCours.ToString.Trim
        End If
        SeriEnCours = True
        If EvoScor = 2 Then
            Me.Controls("LblScore" & JoueurEnCours.ToString.Trim).Text = (MemoScore(JoueurEnCours) + MaxSerieEnCours).ToString.Trim
            Moyenne(JoueurEnCours)
        End If

    End Sub

    Private Sub ImgPlusScore1_Click(sender As System.Object, e As System.EventArgs) Handles ImgPlusScore1.Click
        Plusunscore(1)
    End Sub
    Private Sub ImgPlusScore2_Click(sender As System.Object, e As System.EventArgs) Handles ImgPlusScore2.Click
        Plusunscore(2)
    End Sub
    Private Sub ImgPlusScore3_Click(sender As System.Object, e As System.EventArgs) Handles ImgPlusScore3.Click
        Plusunscore(3)
    End Sub

    Private Sub ImgMoinsScore1_Click(sender As System.Object, e As System.EventArgs) Handles ImgMoinsScore1.Click
        Moinsunscore(1)
    End Sub
    Private Sub ImgMoinsScore2_Click(sender As System.Object, e As System.EventArgs) Handles ImgMoinsScore2.Click
        Moinsunscore(2)
    End Sub
    Private Sub ImgMoinsScore3_Click(sender As System.Object, e As System.EventArgs) Handles ImgMoinsScore3.Click
        Moinsunscore(3)
    End Sub


    ''' <summary>
    ''' Corrects a player's committed total directly, without touching Histoscore. The best run is
    ''' capped at the new total: with best 12, the total dropping from 12 to 11 brings the best to
    ''' 11.
    ''' </summary>
    Private Sub Moinsunscore(ByVal Index As Integer)
        Dim Wjouer As String
        Dim WJindex As Integer

        If Index = JoueurEnCours Then WJindex = JoueurEnCours Else WJindex = Index
        If MemoScore(WJindex) > 0 Then MemoScore(WJindex) -= 1
        Wjouer = WJindex.ToString.Trim
        Me.Controls("LblScore" & Wjouer).Text = MemoScore(WJindex).ToString.Trim
        If MaxSeri(WJindex) > 0 Then
            If MaxSeri(WJindex) > MemoScore(WJindex) Then MaxSeri(WJindex) = MemoScore(WJindex)
            Me.Controls("LblSerie" & Wjouer).Text = MaxSeri(WJindex).ToString.Trim
        End If
        Moyenne(WJindex)

    End Sub
    ''' <summary>
    ''' Adds 1 to a player's committed total, up to 1000, and refreshes that player's average.
    ''' </summary>
    Private Sub Plusunscore(ByVal Index As Integer)
        Dim Wjouer As String
        Dim WJindex As Integer

        If Index = JoueurEnCours Then WJindex = JoueurEnCours Else WJindex = Index
        If MemoScore(WJindex) < 1000 Then MemoScore(WJindex) += 1
        Wjouer = WJindex.ToString.Trim
        Me.Controls("LblScore" & Wjouer).Text = MemoScore(WJindex).ToString.Trim
        Moyenne(WJindex)

    End Sub

    ''' <summary>
    ''' The inning count never goes below 1 this way, which keeps RecalMoy from dividing by 0.
    ''' </summary>
    Private Sub ImgMoinRep_Click(sender As System.Object, e As System.EventArgs) Handles ImgMoinRep.Click
        If NombreReprises > 1 Then
            NombreReprises -= 1
            LblNbReprises.Text = NombreReprises.ToString.Trim
            RecalMoy()
        End If
    End Sub
    Private Sub ImgPlusRep_Click(sender As System.Object, e As System.EventArgs) Handles ImgPlusRep.Click
        NombreReprises += 1
        LblNbReprises.Text = NombreReprises.ToString.Trim
        RecalMoy()
    End Sub

    Private Sub ImgMoinsEncours_Click(sender As System.Object, e As System.EventArgs) Handles ImgMoinsEncours.Click
        Moinsunencours()
    End Sub
    Private Sub ImgPlusEncours_Click(sender As System.Object, e As System.EventArgs) Handles ImgPlusEncours.Click
        Plusunencours()
    End Sub

    ''' <summary>
    ''' Recomputes all three averages from MemoScore, not from the labels, after the inning count is
    ''' changed by hand.
    ''' </summary>
    Private Sub RecalMoy()
        Dim Wjouer As String
        Dim Moy As Single
        For Joueur = 1 To 3
            Wjouer = Joueur.ToString.Trim
            Moy = Convert.ToSingle(MemoScore(Joueur) / NombreReprises)
            Me.Controls("LblMoyenne" & Wjouer).Text = String.Format(FormatMoy, Moy).Trim
        Next
    End Sub


    ''' <summary>
    ''' A full reset that also reloads player names from the ini, since ReInitZero is not set.
    ''' </summary>
    Private Sub ImgInit_Click(sender As System.Object, e As System.EventArgs) Handles ImgInit.Click
        KeyClosing()
        Init()

    End Sub

    Private Sub ImgQuit_Click(sender As System.Object, e As System.EventArgs) Handles ImgQuit.Click
        KeyClosing()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Works only before the first inning: it swaps the names of players 1 and 3 and their flag
    ''' pictures, using PictBox's background as the temporary holder.
    ''' </summary>
    Private Sub ImgRotation_Click(sender As System.Object, e As System.EventArgs) Handles ImgRotation.Click
        Dim StrInfoInterm As String

        If NombreReprises = 0 Then

            StrInfoInterm = Me.Controls("InfoTitre1").Text
            Me.Controls("InfoTitre1").Text = Me.Controls("InfoTitre3").Text
            Me.Controls("InfoTitre3").Text = StrInfoInterm
            PictBox.BackgroundImage = Me.Controls("ImgPlusPlus").BackgroundImage
            Me.Controls("ImgPlusPlus").BackgroundImage = Me.Controls("ImgPlusDeux").BackgroundImage
            Me.Controls("ImgPlusDeux").BackgroundImage = PictBox.BackgroundImage

        End If
    End Sub

    Public Sub ImgClavier_Click(sender As System.Object, e As System.EventArgs) Handles ImgClavier.Click

        ActionImgClavier()
    End Sub

    Private Sub ActionImgClavier()
        Dim W1 As Integer, W2 As Integer, W3 As Integer
        Dim Wsco As Integer

        Sttrig = ""
        If Not Modiflescore Then


            If Not Me.Controls("LblTitre1").Enabled Then

                DrawLblTitre()
                For I As UInt32 = 1 To 3
                    If I = 2 And NbJoueurs = 2 Then I = 3

                    Sttrig = I.ToString.Trim
                    Me.Controls("LblTitre" & Sttrig).Enabled = True
                    Me.Controls("LblTitre" & Sttrig).Visible = True
                    Me.Controls("InfoTitre" & Sttrig).Visible = False
                Next
                Keyb()
            Else

                For I As UInt32 = 1 To 3
                    If I = 2 And NbJoueurs = 2 Then I = 3

                    Sttrig = I.ToString.Trim
                    Me.Controls("LblTitre" & Sttrig).Enabled = False
                    Me.Controls("LblTitre" & Sttrig).Visible = False
                    Me.Controls("InfoTitre" & Sttrig).Visible = True
                Next
                KeyClosing()
                Me.Focus()

            End If
        Else
            Sttrig = ScoMod.ToString.Trim
            ScoreModif.Visible = False

            Modiflescore = False

            KeyClosing()

            W1 = 0   'variable de stockage de la série Max
            W2 = 0   'variable de stockage de l'index Max
            W3 = 0   ' Variable de comptage du total
            Wsco = 0 ' Variable de stockage de la nouvelle série

            ' An emptied box counts as 0; other non-numeric text throws on this conversion.
            If ScoreModif.Text = "" Then ScoreModif.Text = "0"
            Wsco = Me.Controls("ScoreModif").Text

            ' W3 sums the runs from earlier innings, W1 is the largest of them, and W2 is the
            ' inning it came from.
            For I As Integer = 1 To NombreReprises - 1

                W3 = W3 + Histoscore(ScoMod, I)
                If W1 < Histoscore(ScoMod, I) Then
                    W1 = (Histoscore(ScoMod, I))
                    W2 = I
                End If

            Next
            Me.Controls("LblScore" & Sttrig).Text = ScoreModif.Text

            ' The current inning's run is the new total minus the earlier runs. With earlier runs
            ' 5 and 8 (W3 13, W1 8) and a new total of 20, the run is 7, so the best stays 8; a
            ' total of 30 gives 17, which becomes the best.
            Histoscore(ScoMod, NombreReprises) = Math.Abs(Wsco - W3)
            MemoScore(ScoMod) = Wsco


            If Histoscore(ScoMod, NombreReprises) > Histoscore(ScoMod, W2) Then 'SI La dernière série est > à la série MAX
                Me.Controls("LblSerie" & Sttrig).Text = (Math.Abs(Wsco - W3)).ToString.Trim
                MaxSeri(ScoMod) = Math.Abs(Wsco - W3)
            ElseIf Histoscore(ScoMod, NombreReprises) <= W1 Then
                Me.Controls("LblSerie" & Sttrig).Text = (W1).ToString.Trim
                MaxSeri(ScoMod) = W1
            End If
            If W1 = W3 Then
                If Histoscore(ScoMod, NombreReprises) < W1 Then
                    Me.Controls("LblSerie" & Sttrig).Text = (W1).ToString.Trim
                    MaxSeri(ScoMod) = W1
                End If
            End If
        End If

        ' Runs on both branches; after name editing, it uses whatever ScoMod the last score edit
        ' left.
        Moyenne(ScoMod)
        Me.Focus()
    End Sub

    Private Sub ImgValide_Click(sender As Object, e As EventArgs) Handles ImgValide.Click
        Validation()
    End Sub

    Private Sub ImgPlus_Click(sender As System.Object, e As System.EventArgs) Handles ImgPlus.Click
        Plusunencours()
    End Sub
    Private Sub ImgMoins_Click(sender As System.Object, e As System.EventArgs) Handles ImgMoins.Click
        Moinsunencours()
    End Sub

    ''' <summary>
    ''' Typing in an overlay updates the title underneath it at once.
    ''' </summary>
    Private Sub LblTitre1_TextChanged(sender As System.Object, e As System.EventArgs) Handles LblTitre1.TextChanged
        InfoTitre1.Text = LblTitre1.Text
    End Sub
    Private Sub LblTitre2_TextChanged(sender As System.Object, e As System.EventArgs) Handles LblTitre2.TextChanged
        InfoTitre2.Text = LblTitre2.Text
    End Sub
    Private Sub LblTitre3_TextChanged(sender As System.Object, e As System.EventArgs) Handles LblTitre3.TextChanged
        InfoTitre3.Text = LblTitre3.Text
    End Sub
    ''' <summary>
    ''' Opens the flag list for the first picture, at the index it last used.
    ''' </summary>
    Private Sub ImgPlusPlus_Click(sender As System.Object, e As System.EventArgs) Handles ImgPlusPlus.Click
        Imagesel = 1
        CboFlag.SelectedIndex = IndexIma1
        CboFlag.Visible = True
    End Sub

    Private Sub ImgPlusDeux_Click(sender As System.Object, e As System.EventArgs) Handles ImgPlusDeux.Click
        Imagesel = 2
        CboFlag.SelectedIndex = IndexIma2
        CboFlag.Visible = True
    End Sub
    ''' <summary>
    ''' Loads the chosen flag file into the picture that Imagesel names, then hides the list. With
    ''' Imagesel 0 (set by Init), only the list is hidden.
    ''' </summary>
    Private Sub CboFlagSelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboFlag.SelectedIndexChanged

        Select Case Imagesel

            Case 1
                ImgPlusPlus.BackgroundImage = Image.FromFile(PathFlag & CboFlag.Text)
                ImgPlusPlus.BackgroundImageLayout = ImageLayout.Stretch
                IndexIma1 = CboFlag.SelectedIndex
            Case 2
                ImgPlusDeux.BackgroundImage = Image.FromFile(PathFlag & CboFlag.Text)
                ImgPlusDeux.BackgroundImageLayout = ImageLayout.Stretch
                IndexIma2 = CboFlag.SelectedIndex
        End Select
        CboFlag.Visible = False
        Me.Focus()

    End Sub

    ''' <summary>
    ''' Splits chaine into the shared TabData; "255,128,0" gives three entries.
    ''' </summary>
    Public Sub Explode(ByVal chaine As String, ByVal sep As String)
        TabData = Split(chaine, sep)
    End Sub

    ''' <summary>
    ''' The presence of "C:\Program Files (x86)" is taken as a 64-bit system. Redirection is
    ''' suspended only around Process.Start, so the System32 path reaches the native osk.exe. If the
    ''' suspend call fails, no keyboard is started.
    ''' </summary>
    Private Sub Keyb()

        If Etalav Then Exit Sub

        If IO.Directory.Exists("C:\Program Files (x86)") Then

            Dim OldVal As Int64

            If Wow64DisableWow64FsRedirection(OldVal) Then
                Process.Start(osk)
                Wow64EnableWow64FsRedirection(OldVal)
            End If
        Else
            Process.Start(osk)
        End If

    End Sub


    ''' <summary>
    ''' Kills every process named osk, clears Etalav and refreshes ScoMod's average.
    ''' </summary>
    Private Sub KeyClosing()
        Dim proc As Process
        Dim ProcessList() As Process = Process.GetProcessesByName("osk")
        For Each proc In ProcessList
            If String.Compare(proc.ProcessName, "osk", True) = 0 Then
                proc.Kill()
            End If
        Next

        Etalav = False
        Moyenne(ScoMod)

    End Sub

    ''' <summary>
    ''' Timer1 ticks once a second. With the warm-up clock hidden, it auto-validates a typed run:
    ''' with DELAI 3, the third tick validates. With the clock shown, it counts down instead.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Not LblTimer.Visible Then
            CompteurLatence += 1
            If CompteurLatence >= TempsLatence Then
                Timer1.Stop()
                CompteurLatence = 0
                Validation()

            End If
        Else
            DecomptEchauff -= 1
            LblTimer.Text = InitT1(DecomptEchauff)
            If DecomptEchauff = 0 Then Timer1.Stop()
        End If
    End Sub
    ''' <summary>
    ''' Formats seconds as "m : ss" and stops Timer1 at zero. For example, 125 gives 2 minutes and 5
    ''' seconds, so "2 : 05"; 600 gives "10 : 00".
    ''' </summary>
    Private Function InitT1(timaff As Integer) As String
        Dim Strtmp As String
        Dim Strc As String
        Dim Minu As Double
        Dim dix As Double
        Minu = timaff \ 60
        dix = timaff - (Minu * 60)
        If Len(dix.ToString) < 2 Then Strc = "0" Else Strc = ""


        Strtmp = Minu.ToString & " : " & Strc & dix.ToString

        If Minu = 0 And dix = 0 Then Timer1.Stop()

        Return Strtmp
    End Function

    ''' <summary>
    ''' Clears the quick-press count one second after the first press, so three presses must come
    ''' within that second.
    ''' </summary>
    Private Sub Timer5_Tick(sender As Object, e As System.EventArgs) Handles Timer5.Tick
        Trigger5 = 0
        Timer5.Enabled = False
    End Sub

    ''' <summary>
    ''' On the third quick press, it resets the board and starts shutdown.exe with -s -f -t 3, a
    ''' forced power-off after three seconds. The count is shared with the 0 key.
    ''' </summary>
    Private Sub ToucheSlash()

        If Trigger5 = 2 Then
            Trigger5 = 0
            Timer5.Enabled = False

            Init()
            Process.Start("C:\Windows\System32\shutdown.exe", "-s -f -t 3")

        Else
            Trigger5 += 1
            Timer5.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Right click validates the run; left click adds 1 to it.
    ''' </summary>
    Private Sub ImgClick_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ImgClick.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Validation()
        ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
            Plusunencours()
        End If
    End Sub

    ''' <summary>
    ''' Toggles the warm-up clock. Showing it restarts the countdown from TanEchauff and reuses
    ''' Timer1; hiding it stops Timer1, and while the clock is shown, keys are ignored.
    ''' </summary>
    Private Sub ImgChrono_Click(sender As System.Object, e As System.EventArgs) Handles ImgChrono.Click
        LblTimer.Text = InitT1(TanEchauff)
        If Not LblTimer.Visible Then
            LblTimer.Visible = True
            DecomptEchauff = TanEchauff
            ImgRazChrono.Visible = True
            Timer1.Enabled = True
            Timer1.Start()
        Else
            LblTimer.Visible = False
            ImgRazChrono.Visible = False
            Timer1.Stop()
        End If
    End Sub

    ''' <summary>
    ''' Restarts the countdown from the full selected length.
    ''' </summary>
    Private Sub ImgRazChrono_Click(sender As System.Object, e As System.EventArgs) Handles ImgRazChrono.Click
        LblTimer.Text = InitT1(TanEchauff)
        DecomptEchauff = TanEchauff
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Cycles through the warm-up lengths and wraps from the last back to 1. With two entries,
    ''' UBound is 2, so index 2 goes to 0 and then 1. The new length takes effect at the next clock
    ''' start.
    ''' </summary>
    Private Sub LblTemps_Click(sender As System.Object, e As System.EventArgs) Handles LblTemps.Click
        If TempsChau = UBound(LesTemps) Then TempsChau = 0
        TempsChau += 1
        LblTemps.Text = LesTemps(TempsChau)
        TanEchauff = LesTemps(TempsChau)
    End Sub

    ''' <summary>
    ''' Shows or hides the name list used by left clicks on the titles.
    ''' </summary>
    Private Sub ImgNoms_Click(sender As System.Object, e As System.EventArgs) Handles ImgNoms.Click
        If CboNoms.Visible Then
            CboNoms.Visible = False
            Me.Focus()
        Else
            CboNoms.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Remembers the chosen name and returns focus to the form so keys keep working.
    ''' </summary>
    Private Sub CboNoms_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboNoms.SelectedIndexChanged
        NomSelJoueur = CboNoms.SelectedItem.ToString
        Me.Focus()
    End Sub

End Class
