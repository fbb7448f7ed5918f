' Sets up a four-player match before handing it to Form2. Param.ini positions and styles the form
' and its controls, and supplies the option lists and default picture names. Folder listings fill
' each player's photo and flag choices. The user picks photo, flag source, flag and name for each
' player, sets the options and may draw a random playing order. ImgValider then pushes everything
' into Form2 and hides this form. Arrays indexed 1 to 4 (PaysClub, PathDrapo, OrdreJou, RestScor)
' carry the per-player state between handlers. Init must run Read_pool before anything that reads
' the values it loads.
Imports System.IO
Imports System.Collections.ObjectModel
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Windows.Forms


Public Class Form1
    ''' <summary>
    ''' Full path of the on-screen keyboard that Keyb starts when a name box is clicked.
    ''' </summary>
    Public ReadOnly osk As String = "C:\Windows\System32\osk.exe"
    ' Pour Windows 7
    Dim PathImage As String
    Dim PathIni As String
    ''' <summary>
    ''' Set to the application's startup folder in Form1_Load; every data path below is built from
    ''' it.
    ''' </summary>
    Public Shared Property Cheminorg() As String
    Dim PathClub As String
    Dim PathJoueur As String
    Dim PathPays As String
    ''' <summary>
    ''' Holds the last folder listing made by ChargeCboFlags.
    ''' </summary>
    Dim fileNames As ReadOnlyCollection(Of String)
    ''' <summary>
    ''' NbPoints and the Cbo* strings below hold comma-separated option lists read from Param.ini
    ''' and split by ChargeCboValeurs.
    ''' </summary>
    Dim NbPoints As String
    Dim FotoJdefaut As String
    Dim FotoPdefaut As String
    Dim FotoCdefaut As String
    ''' <summary>
    ''' PaysClub(n) is 1 when player n's flag comes from the Clubs folder and 2 when it comes from
    ''' Pays; it is CboClubPaysn.SelectedIndex + 1, and index 0 is unused.
    ''' </summary>
    Dim PaysClub() As Integer
    ''' <summary>
    ''' Folder the flag list of each player was filled from; the CboPaysJ handlers prepend it to the
    ''' selected file name.
    ''' </summary>
    Dim PathDrapo() As String
    ''' <summary>
    ''' Default flag file names indexed by the PaysClub value: 1 is the club default (PICTUREC) and
    ''' 2 the country default (PICTUREP).
    ''' </summary>
    Dim Flagdefo() As String
    Dim CboMiTan As String
    Dim CboDur As String
    Dim CboNbTO As String
    Dim CboDelai As String
    ''' <summary>
    ''' Scratch array written by Explode; each call replaces it, so callers read it right after
    ''' splitting.
    ''' </summary>
    Dim TabData() As String
    Dim DispoTO As String
    Dim EspaceTO As String
    Dim PointsOrg As Integer
    Dim Nbtimout As Integer
    Dim CheminImage As String
    Dim IniCbo As Boolean
    ''' <summary>
    ''' One-based index of the selected half label; 0 or 1 means the first half in ImgValider_Click.
    ''' </summary>
    Dim MiTan As Integer
    ''' <summary>
    ''' Scores kept between halves, indexed by player number (not screen slot); savescore fills it
    ''' and ImgValider_Click adds it to PointsOrg.
    ''' </summary>
    Dim RestScor() As Integer
    ''' <summary>
    ''' OrdreJou(slot) is the player number placed in that Form2 slot; Init resets it to 1, 2, 3, 4.
    ''' </summary>
    Dim OrdreJou() As Integer
    ''' <summary>
    ''' Class-level loop counters shared by several methods, so a method looping on i must not call
    ''' another that also loops on i.
    ''' </summary>
    Dim i As Integer
    Dim j As Integer
    ''' <summary>
    ''' Result of the startup check in Form1_Load, passed on to Form2.AppliEnr by Init.
    ''' </summary>
    Dim AppliEnr1 As Boolean

    ''' <summary>
    ''' kernel32 calls that switch WOW64 file system redirection off and back on for the calling
    ''' thread.
    ''' </summary>
    Public Declare Function Wow64DisableWow64FsRedirection Lib "kernel32" (ByRef oldvalue As Long) As Boolean
    Public Declare Function Wow64EnableWow64FsRedirection Lib "kernel32" (ByRef oldvalue As Long) As Boolean

    ''' <summary>
    ''' Builds the data folder paths, runs the Secur check and ends the application when it fails;
    ''' only then builds the screen and maximises it.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Cheminorg = Application.StartupPath
        PathImage = Cheminorg & "\Images\"
        PathIni = Cheminorg & "\ini\Param.ini"
        PathClub = Cheminorg & "\Clubs\"
        PathJoueur = Cheminorg & "\Joueurs\"
        PathPays = Cheminorg & "\Pays\"
        Secur.RecupRepParent()

        'Securite
        If Secur.LectureFichier() Then
            ' Equality leaves AppliEnr1 False; a value one higher sets it True and runs the code
            ' check; any other value also leaves it False and continues.
            If Secur.Stringcle(Secur.Stringcle(517)) = Secur.Stringcle(517) Then
                AppliEnr1 = False
            ElseIf Secur.Stringcle(Secur.Stringcle(517)) = Secur.Stringcle(517) + 1 Then
                AppliEnr1 = True
                'Sercurite N°1
                Secur.RecupCodes()
                Dim OutPut As String
                ' A missing value ends the program; an empty value or "AAAAAAAA" passes; any other
                ' value must equal Secur.CodeBase or the program ends.
                OutPut = Secur.FnRead("MonCode")
                If OutPut Is Nothing Then
                    End
                Else
                    If OutPut.Length > 0 And OutPut <> "AAAAAAAA" Then
                        If OutPut <> Secur.CodeBase Then End
                    End If
                End If
            End If
        Else
            End
        End If

        Init()
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Rebuilds the whole setup screen, both at load and from ImgInit. The form is hidden while it
    ''' runs. Read_pool goes first because the default picture names and option lists it stores are
    ''' read by the steps after it.
    ''' </summary>
    Private Sub Init()
        Me.Visible = False
        Read_pool()
        ' Closes any open on-screen keyboard left from a previous use.
        KeyClosing()
        PaysClub = Nothing
        ' Each array gets indexes 0 to 4; only 1 to 4 are used, so the values match player
        ' numbers.
        ReDim PaysClub(4)
        PathDrapo = Nothing
        ReDim PathDrapo(4)
        Flagdefo = Nothing
        ReDim Flagdefo(2)
        OrdreJou = Nothing
        ReDim OrdreJou(4)
        RestScor = Nothing
        ReDim RestScor(4)
        ' All players start on the Clubs folder in natural order 1, 2, 3, 4.
        For i = 1 To 4
            PaysClub(i) = 1
            PathDrapo(i) = PathClub
            OrdreJou(i) = i
        Next
        Flagdefo(1) = FotoCdefaut
        Flagdefo(2) = FotoPdefaut

        ImgNoClavier.Visible = False

        AffOrdre()
        ' Setting each CboClubPays to index 0 can already raise its handler, which sets PaysClub
        ' to 1 and loads that flag list; the loop below loads all four lists in any case.
        ChargeChxFlag()
        MiTan = 1
        IniCbo = True
        For i = 1 To 4
            ChargeCboFlags(i)
        Next
        ' Preselects "Personne.jpg" in all four photo lists; if that file is absent, IndexOf gives
        ' -1 and no photo is shown.
        ChargeCboJoueurs(PathJoueur, "Personne.jpg")
        IniCbo = False

        ' Filling the lists and then setting each SelectedIndex to 0 raises the handlers that push
        ' the first option values into Form2.
        ChargeCboValeurs()
        CboLblMiTan.SelectedIndex = 0
        CboDurMiTan.SelectedIndex = 0
        CboDurTO.SelectedIndex = 0
        CboNTimeOut.SelectedIndex = 0
        CboNbPoint.SelectedIndex = 0

        'Chargement de la fenêtre de match

        Form2.AppliEnr = AppliEnr1
        Me.Visible = True
    End Sub
    ''' <summary>
    ''' Parses Param.ini line by line. A "[Name]" line selects a section: "ME" styles the form
    ''' itself, and any other name is looked up in Me.Controls and styled. "Key = value" lines set a
    ''' property of that target or store a value in a field. Lines of two characters or fewer and
    ''' lines starting with '#' are skipped. Any exception shows one warning and stops reading, so
    ''' the remaining lines are not applied.
    ''' </summary>
    Private Sub Read_pool()
        Dim PrTxt As String
        Dim LigneLue As String
        Dim Soustype As String
        Dim ModifTxt As String
        Dim Fonte As FontStyle

        ' Without the file the method returns and the fields it fills stay unset.
        If Not File.Exists(PathIni) Then
            MessageBox.Show(PathIni & " Introuvable !")
            Exit Sub
        End If

        Try
            Using sr As StreamReader = File.OpenText(PathIni)

                PrTxt = ""
                LigneLue = ""
                Soustype = ""
                Do
                    PrTxt = ""
                    ModifTxt = ""
                    LigneLue = sr.ReadLine()
                    If Len(LigneLue) > 2 Then
                        If Mid(LigneLue, 1, 1) <> "#" Then
                            If Mid(LigneLue, 1, 1) = "[" Then
                                ' For "[Btn1]", IndexOf("]") is 5, so Mid(line, 2, 4) gives
                                ' "Btn1".
                                Soustype = Mid(LigneLue, 2, LigneLue.IndexOf("]") - 1)
                            ElseIf LigneLue.IndexOf("=") > 0 Then
                                ' The character just before '=' is dropped. "Size = 800,600" gives
                                ' key "Size" and value "800,600" after Trim, but "Size=800,600"
                                ' gives "Siz", which matches no case.
                                PrTxt = Mid(LigneLue, 1, LigneLue.IndexOf("=") - 1)
                                ModifTxt = Mid(LigneLue, LigneLue.IndexOf("=") + 2, Len(LigneLue))
                            End If
                            ModifTxt = ModifTxt.Trim
                            If Not PrTxt = "" Then
                                If UCase(Soustype) = "ME" Then
                                    Select Case UCase(PrTxt)
                                        Case "LOCATION"
                                            Explode(ModifTxt, ",")
                                            ' TabData entries are strings converted to Integer on
                                            ' assignment; a non-numeric part throws and lands in
                                            ' the Catch.
                                            Me.Location = New Point(TabData(0), TabData(1))
                                        Case "SIZE"
                                            Explode(ModifTxt, ",")
                                            Me.Size = New Size(TabData(0), TabData(1))
                                        Case "BACKCOLOR"
                                            Explode(ModifTxt, ",")
                                            Me.BackColor = Color.FromArgb(TabData(0), TabData(1), TabData(2))
                                        Case "PICTURE"
                                            CheminImage = PathImage & ModifTxt
                                            If File.Exists(CheminImage) = True Then
                                                Me.BackgroundImage = System.Drawing.Image.FromFile(CheminImage)
                                                Me.BackgroundImageLayout = ImageLayout.Stretch
                                            End If
                                    End Select

                                Else
                                    Select Case UCase(PrTxt)
                                        Case "LOCATION"
                                            Explode(ModifTxt, ",")
                                            ' Me.Controls(name) finds only direct children of the
                                            ' form; an unknown section name yields Nothing and the
                                            ' access throws into the Catch.
                                            Me.Controls(Soustype).Location = New Point(TabData(0), TabData(1))
                                        Case "SIZE"
                                            Explode(ModifTxt, ",")
                                            Me.Controls(Soustype).Size = New Size(TabData(0), TabData(1))
                                        Case "BACKCOLOR"
                                            ' "0,0,0" is read as a request for a transparent
                                            ' background on a control, not as black.
                                            If ModifTxt = "0,0,0" Then
                                                Me.Controls(Soustype).BackColor = Color.Transparent
                                            Else

                                                Explode(ModifTxt, ",")
                                                Me.Controls(Soustype).BackColor = Color.FromArgb(TabData(0), TabData(1), TabData(2))
                                            End If
                                        Case "FORECOLOR"
                                            Explode(ModifTxt, ",")
                                            Me.Controls(Soustype).ForeColor = Color.FromArgb(TabData(0), TabData(1), TabData(2))
                                        Case "TEXT"
                                            Me.Controls(Soustype).Text = ModifTxt
                                        Case "FONT"
                                            ' Value format is "font name, size, style": "Gras"
                                            ' gives bold and "Normal" regular; any other style
                                            ' reuses the style of the previous FONT line.
                                            Explode(ModifTxt, ",")
                                            If UCase(TabData(2).Trim) = "GRAS" Then
                                                Fonte = FontStyle.Bold
                                            ElseIf UCase(TabData(2).Trim) = "NORMAL" Then
                                                Fonte = FontStyle.Regular
                                            End If
                                            Dim ElmtFont = New Font(TabData(0).Trim, CInt(TabData(1)), Fonte)
                                            Me.Controls(Soustype).Font = ElmtFont
                                        Case "VISIBLE"
                                            ' The text is converted to Boolean, so it must read
                                            ' "True" or "False".
                                            Me.Controls(Soustype).Visible = ModifTxt
                                        Case "PICTURE"
                                            ' Control pictures are relative to the application
                                            ' folder, unlike the form picture, which lives under
                                            ' Images.
                                            If File.Exists(Cheminorg & "\" & ModifTxt) = True Then
                                                Me.Controls(Soustype).BackgroundImage = System.Drawing.Image.FromFile(Cheminorg & "\" & ModifTxt)
                                                Me.Controls(Soustype).BackgroundImageLayout = ImageLayout.Stretch
                                            End If
                                        ' The keys from here on only store values in fields,
                                        ' whatever control section they appear under.
                                        Case "PICTUREP"
                                            FotoPdefaut = ModifTxt
                                        Case "PICTUREJ"
                                            FotoJdefaut = ModifTxt
                                        Case "PICTUREC"
                                            FotoCdefaut = ModifTxt
                                        Case "VALEURSCBOLBL"
                                            CboMiTan = ModifTxt
                                        Case "VALEURSCBODUR"
                                            CboDur = ModifTxt
                                        Case "VALEURSNBTO"
                                            CboNbTO = ModifTxt
                                        Case "VALEURSCBODEL"
                                            CboDelai = ModifTxt
                                        Case "DISPOSITIONTO"
                                            DispoTO = UCase(ModifTxt)
                                        Case "ESPACETO"
                                            EspaceTO = ModifTxt
                                        Case "VALEURSNBPOINTS"
                                            NbPoints = ModifTxt
                                    End Select

                                End If
                            End If
                        End If
                    End If
                Loop Until LigneLue Is Nothing
            End Using
            Exit Sub
        Catch ex As Exception
            MessageBox.Show("Erreur Dans le fichier 'Param.Ini' !", "Configuration", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Fills one player's flag list from the Clubs or Pays folder according to PaysClub, then
    ''' selects the matching default name. For example, PaysClub(2) = 2 lists PathPays and selects
    ''' Flagdefo(2), the country default. Selecting raises the CboPaysJn handler, which loads the
    ''' image; a default that is not found leaves the index at -1 and the old flag in place.
    ''' </summary>
    Private Sub ChargeCboFlags(ByVal IndexCbo As Integer)
        PathDrapo(IndexCbo) = IIf(PaysClub(IndexCbo) = 1, PathClub, PathPays)
        ' "*.*" lists every file in the folder, so a non-image file appears in the list and makes
        ' Image.FromFile throw when it is selected.
        fileNames = My.Computer.FileSystem.GetFiles(PathDrapo(IndexCbo), FileIO.SearchOption.SearchTopLevelOnly, "*.*")
        Select Case IndexCbo
            Case 1
                CboPaysJ1.Items.Clear()
                For Each foundFile As String In fileNames
                    CboPaysJ1.Items.Add(RetourNom(foundFile))
                Next
                CboPaysJ1.SelectedIndex = CboPaysJ1.Items.IndexOf(Flagdefo(PaysClub(IndexCbo)))
            Case 2
                CboPaysJ2.Items.Clear()
                For Each foundFile As String In fileNames
                    CboPaysJ2.Items.Add(RetourNom(foundFile))
                Next
                CboPaysJ2.SelectedIndex = CboPaysJ2.Items.IndexOf(Flagdefo(PaysClub(IndexCbo)))
            Case 3
                CboPaysJ3.Items.Clear()
                For Each foundFile As String In fileNames
                    CboPaysJ3.Items.Add(RetourNom(foundFile))
                Next
                CboPaysJ3.SelectedIndex = CboPaysJ3.Items.IndexOf(Flagdefo(PaysClub(IndexCbo)))
            Case 4
                CboPaysJ4.Items.Clear()
                For Each foundFile As String In fileNames
                    CboPaysJ4.Items.Add(RetourNom(foundFile))
                Next
                CboPaysJ4.SelectedIndex = CboPaysJ4.Items.IndexOf(Flagdefo(PaysClub(IndexCbo)))
        End Select
    End Sub
    ''' <summary>
    ''' Puts the same file list from PathJ into all four photo lists and selects ImaJ in each. The
    ''' index is looked up once in the first list, which is valid for all four because they hold
    ''' identical items.
    ''' </summary>
    Private Sub ChargeCboJoueurs(ByVal PathJ As String, ByVal ImaJ As String)
        CboimaJ1.Items.Clear()
        CboimaJ2.Items.Clear()
        CboimaJ3.Items.Clear()
        CboimaJ4.Items.Clear()
        Dim fileNameJ As ReadOnlyCollection(Of String)
        fileNameJ = My.Computer.FileSystem.GetFiles(PathJ, FileIO.SearchOption.SearchTopLevelOnly, "*.*")
        For Each foundFile As String In fileNameJ
            Dim Nom As String
            Nom = RetourNom(foundFile)
            CboimaJ1.Items.Add(Nom)
            CboimaJ2.Items.Add(Nom)
            CboimaJ3.Items.Add(Nom)
            CboimaJ4.Items.Add(Nom)
        Next
        Dim Indexi As Integer
        Indexi = CboimaJ1.Items.IndexOf(ImaJ)
        CboimaJ1.SelectedIndex = Indexi
        CboimaJ2.SelectedIndex = Indexi
        CboimaJ3.SelectedIndex = Indexi
        CboimaJ4.SelectedIndex = Indexi
    End Sub
    ''' <summary>
    ''' Index 0 ("Clubs") maps to PaysClub 1 and index 1 ("Pays") to 2 in the CboClubPays handlers.
    ''' </summary>
    Private Sub ChargeChxFlag()
        CboClubPays1.Items.Clear()
        CboClubPays2.Items.Clear()
        CboClubPays3.Items.Clear()
        CboClubPays4.Items.Clear()
        CboClubPays1.Items.Add("Clubs")
        CboClubPays1.Items.Add("Pays")
        CboClubPays1.SelectedIndex = 0
        CboClubPays2.Items.Add("Clubs")
        CboClubPays2.Items.Add("Pays")
        CboClubPays2.SelectedIndex = 0
        CboClubPays3.Items.Add("Clubs")
        CboClubPays3.Items.Add("Pays")
        CboClubPays3.SelectedIndex = 0
        CboClubPays4.Items.Add("Clubs")
        CboClubPays4.Items.Add("Pays")
        CboClubPays4.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Each Explode replaces TabData, so each list is copied into its combo before the next split.
    ''' The items stay strings; the handlers convert them.
    ''' </summary>
    Private Sub ChargeCboValeurs()
        CboLblMiTan.Items.Clear()
        CboDurMiTan.Items.Clear()
        CboNTimeOut.Items.Clear()
        CboDurTO.Items.Clear()
        CboNbPoint.Items.Clear()

        Explode(CboMiTan, ",")
        For i = 0 To UBound(TabData)
            CboLblMiTan.Items.Add(TabData(i))
        Next

        Explode(CboDur, ",")
        For i = 0 To UBound(TabData)
            CboDurMiTan.Items.Add(TabData(i))
        Next

        Explode(CboNbTO, ",")
        For i = 0 To UBound(TabData)
            CboNTimeOut.Items.Add(TabData(i))
        Next

        Explode(CboDelai, ",")
        For i = 0 To UBound(TabData)
            CboDurTO.Items.Add(TabData(i))
        Next
        Explode(NbPoints, ",")
        For i = 0 To UBound(TabData)
            CboNbPoint.Items.Add(TabData(i))
        Next
    End Sub
    ''' <summary>
    ''' Loads the chosen photo from the Joueurs folder; Image.FromFile keeps the file open while the
    ''' image is in use.
    ''' </summary>
    Private Sub CboimaJ1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboimaJ1.SelectedIndexChanged
        PctImaJ1.Image = System.Drawing.Image.FromFile(PathJoueur & CboimaJ1.SelectedItem.ToString)
    End Sub
    Private Sub CboimaJ2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboimaJ2.SelectedIndexChanged
        PctImaJ2.Image = System.Drawing.Image.FromFile(PathJoueur & CboimaJ2.SelectedItem.ToString)
    End Sub
    Private Sub CboimaJ3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboimaJ3.SelectedIndexChanged
        PctImaJ3.Image = System.Drawing.Image.FromFile(PathJoueur & CboimaJ3.SelectedItem.ToString)
    End Sub
    Private Sub CboimaJ4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboimaJ4.SelectedIndexChanged
        PctImaJ4.Image = System.Drawing.Image.FromFile(PathJoueur & CboimaJ4.SelectedItem.ToString)
    End Sub
    Private Sub CboPaysJ1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboPaysJ1.SelectedIndexChanged
        ' PaysClub is re-derived here because the flag list may have been refilled after a
        ' Clubs/Pays switch.
        PaysClub(1) = CboClubPays1.SelectedIndex + 1
        PctFlagJ1.Image = System.Drawing.Image.FromFile(PathDrapo(1) & CboPaysJ1.SelectedItem.ToString)
    End Sub
    Private Sub CboPaysJ2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboPaysJ2.SelectedIndexChanged
        PaysClub(2) = CboClubPays2.SelectedIndex + 1
        PctFlagJ2.Image = System.Drawing.Image.FromFile(PathDrapo(2) & CboPaysJ2.SelectedItem.ToString)
    End Sub
    Private Sub CboPaysJ3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboPaysJ3.SelectedIndexChanged
        PaysClub(3) = CboClubPays3.SelectedIndex + 1
        PctFlagJ3.Image = System.Drawing.Image.FromFile(PathDrapo(3) & CboPaysJ3.SelectedItem.ToString)
    End Sub
    Private Sub CboPaysJ4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboPaysJ4.SelectedIndexChanged
        PaysClub(4) = CboClubPays4.SelectedIndex + 1
        PctFlagJ4.Image = System.Drawing.Image.FromFile(PathDrapo(4) & CboPaysJ4.SelectedItem.ToString)
    End Sub
    ''' <summary>
    ''' Switching between Clubs and Pays reloads that player's flag list from the other folder.
    ''' </summary>
    Private Sub CboClubPays1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboClubPays1.SelectedIndexChanged
        PaysClub(1) = CboClubPays1.SelectedIndex + 1
        ChargeCboFlags(1)
    End Sub
    Private Sub CboClubPays2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboClubPays2.SelectedIndexChanged
        PaysClub(2) = CboClubPays2.SelectedIndex + 1
        ChargeCboFlags(2)
    End Sub
    Private Sub CboClubPays3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboClubPays3.SelectedIndexChanged
        PaysClub(3) = CboClubPays3.SelectedIndex + 1
        ChargeCboFlags(3)
    End Sub
    Private Sub CboClubPays4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboClubPays4.SelectedIndexChanged
        PaysClub(4) = CboClubPays4.SelectedIndex + 1
        ChargeCboFlags(4)
    End Sub
    Private Sub CboLblMiTan_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboLblMiTan.SelectedIndexChanged
        Form2.LblMiTan = CboLblMiTan.SelectedItem.ToString
        ' Moving focus off the combo after a choice is repeated in each option handler.
        MiTan = CboLblMiTan.SelectedIndex + 1
        Me.ActiveControl = PctFlagJ1
    End Sub
    Private Sub CboDurMiTan_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboDurMiTan.SelectedIndexChanged
        ' The list holds minutes; Form2 receives seconds, so "20" gives 1200, while the clock
        ' label shows 20.
        Form2.TimeMatch = CInt(CboDurMiTan.SelectedItem) * 60
        Form2.TimeOrg = CInt(CboDurMiTan.SelectedItem) * 60
        Form2.LblHorloge.Text = CInt(CboDurMiTan.SelectedItem).ToString
        Me.ActiveControl = PctFlagJ1
    End Sub
    Private Sub CboNTimeOut_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboNTimeOut.SelectedIndexChanged
        ' The string item is converted to Integer on assignment.
        Nbtimout = CboNTimeOut.SelectedItem
        Form2.NbTO = Nbtimout
        Me.ActiveControl = PctFlagJ1
    End Sub
    Private Sub CboDurTO_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboDurTO.SelectedIndexChanged
        Form2.DureeTimeOut = CboDurTO.SelectedItem
        ' PositChrono runs after the new time-out length has been set in Form2.
        Form2.PositChrono()
        Me.ActiveControl = PctFlagJ1
    End Sub
    Private Sub CboNbPoint_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboNbPoint.SelectedIndexChanged
        Form2.LblNbPoi = CboNbPoint.SelectedItem.ToString
        ' Starting score for every player; the string item is converted to Integer.
        PointsOrg = CboNbPoint.SelectedItem
        Me.ActiveControl = PctFlagJ1
    End Sub
    ''' <summary>
    ''' A left click selects the whole name for retyping, opens the on-screen keyboard and shows the
    ''' button that closes it.
    ''' </summary>
    Private Sub TxtNomJ1_MouseDown(sender As Object, e As MouseEventArgs) Handles TxtNomJ1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            TxtNomJ1.SelectAll()
            ImgNoClavier.Visible = True
            Keyb()
        End If
    End Sub
    Private Sub TxtNomJ2_MouseDown(sender As Object, e As MouseEventArgs) Handles TxtNomJ2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            TxtNomJ2.SelectAll()
            ImgNoClavier.Visible = True
            Keyb()
        End If
    End Sub
    Private Sub TxtNomJ3_MouseDown(sender As Object, e As MouseEventArgs) Handles TxtNomJ3.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            TxtNomJ3.SelectAll()
            ImgNoClavier.Visible = True
            Keyb()
        End If
    End Sub
    Private Sub TxtNomJ4_MouseDown(sender As Object, e As MouseEventArgs) Handles TxtNomJ4.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            TxtNomJ4.SelectAll()
            ImgNoClavier.Visible = True
            Keyb()
        End If
    End Sub
    ''' <summary>
    ''' Returns the file name at the end of a path given by GetFiles, with the separator of the
    ''' system it runs on. For example, "C:\x\Clubs\a.png" gives "a.png".
    ''' </summary>
    Private Function RetourNom(ByVal ChnPath As String) As String
        Return IO.Path.GetFileName(ChnPath)
    End Function
    ''' <summary>
    ''' Draws a random order: each slot retries a value from 1 to 4 until it differs from every
    ''' earlier slot. Rnd() of 0.62 gives Int(3.48) = 3, and if slot 1 already holds 3 the value is
    ''' reset to 0 and drawn again. The fresh ReDim zeroes the array, so each Do While starts true.
    ''' </summary>
    Private Sub ImgTirage_Click(sender As Object, e As EventArgs) Handles ImgTirage.Click
        OrdreJou = Nothing
        ReDim OrdreJou(4)
        Randomize()
        For i = 1 To 4
            Do While OrdreJou(i) = 0
                OrdreJou(i) = Int((4 * Rnd()) + 1)
                For j = 1 To i - 1
                    If OrdreJou(i) = OrdreJou(j) Then
                        OrdreJou(i) = 0
                    End If
                Next
            Loop
        Next
        AffOrdre()
    End Sub
    ''' <summary>
    ''' Shows which player number sits in each of the four slots.
    ''' </summary>
    Private Sub AffOrdre()

        LblOrdre1.Text = OrdreJou(1).ToString
        LblOrdre2.Text = OrdreJou(2).ToString
        LblOrdre3.Text = OrdreJou(3).ToString
        LblOrdre4.Text = OrdreJou(4).ToString
    End Sub
    ''' <summary>
    ''' For each slot i, copies the photo, flag and name of player OrdreJou(i) into Form2's slot i.
    ''' With OrdreJou = (3, 1, 4, 2), slot 1 receives player 3's data.
    ''' </summary>
    Private Sub TransmetInfos()
        For i = 1 To 4
            Select Case OrdreJou(i)
                Case 1
                    Select Case i
                        Case 1
                            Form2.ImaJou1.Image = PctImaJ1.Image
                            Form2.ImaFlag1.Image = PctFlagJ1.Image
                            Form2.LblNomJou1.Text = TxtNomJ1.Text
                        Case 2
                            Form2.ImaJou2.Image = PctImaJ1.Image
                            Form2.ImaFlag2.Image = PctFlagJ1.Image
                            Form2.LblNomJou2.Text = TxtNomJ1.Text
                        Case 3
                            Form2.ImaJou3.Image = PctImaJ1.Image
                            Form2.ImaFlag3.Image = PctFlagJ1.Image
                            Form2.LblNomJou3.Text = TxtNomJ1.Text
                        Case 4
                            Form2.ImaJou4.Image = PctImaJ1.Image
                            Form2.ImaFlag4.Image = PctFlagJ1.Image
                            Form2.LblNomJou4.Text = TxtNomJ1.Text
                    End Select
                Case 2
                    Select Case i
                        Case 1
                            Form2.ImaJou1.Image = PctImaJ2.Image
                            Form2.ImaFlag1.Image = PctFlagJ2.Image
                            Form2.LblNomJou1.Text = TxtNomJ2.Text
                        Case 2
                            Form2.ImaJou2.Image = PctImaJ2.Image
                            Form2.ImaFlag2.Image = PctFlagJ2.Image
                            Form2.LblNomJou2.Text = TxtNomJ2.Text
                        Case 3
                            Form2.ImaJou3.Image = PctImaJ2.Image
                            Form2.ImaFlag3.Image = PctFlagJ2.Image
                            Form2.LblNomJou3.Text = TxtNomJ2.Text
                        Case 4
                            Form2.ImaJou4.Image = PctImaJ2.Image
                            Form2.ImaFlag4.Image = PctFlagJ2.Image
                            Form2.LblNomJou4.Text = TxtNomJ2.Text
                    End Select
                Case 3
                    Select Case i
                        Case 1
                            Form2.ImaJou1.Image = PctImaJ3.Image
                            Form2.ImaFlag1.Image = PctFlagJ3.Image
                            Form2.LblNomJou1.Text = TxtNomJ3.Text
                        Case 2
                            Form2.ImaJou2.Image = PctImaJ3.Image
                            Form2.ImaFlag2.Image = PctFlagJ3.Image
                            Form2.LblNomJou2.Text = TxtNomJ3.Text
                        Case 3
                            Form2.ImaJou3.Image = PctImaJ3.Image
                            Form2.ImaFlag3.Image = PctFlagJ3.Image
                            Form2.LblNomJou3.Text = TxtNomJ3.Text
                        Case 4
                            Form2.ImaJou4.Image = PctImaJ3.Image
                            Form2.ImaFlag4.Image = PctFlagJ3.Image
                            Form2.LblNomJou4.Text = TxtNomJ3.Text
                    End Select
                Case 4
                    Select Case i
                        Case 1
                            Form2.ImaJou1.Image = PctImaJ4.Image
                            Form2.ImaFlag1.Image = PctFlagJ4.Image
                            Form2.LblNomJou1.Text = TxtNomJ4.Text
                        Case 2
                            Form2.ImaJou2.Image = PctImaJ4.Image
                            Form2.ImaFlag2.Image = PctFlagJ4.Image
                            Form2.LblNomJou2.Text = TxtNomJ4.Text
                        Case 3
                            Form2.ImaJou3.Image = PctImaJ4.Image
                            Form2.ImaFlag3.Image = PctFlagJ4.Image
                            Form2.LblNomJou3.Text = TxtNomJ4.Text
                        Case 4
                            Form2.ImaJou4.Image = PctImaJ4.Image
                            Form2.ImaFlag4.Image = PctFlagJ4.Image
                            Form2.LblNomJou4.Text = TxtNomJ4.Text
                    End Select
            End Select
        Next
    End Sub
    ''' <summary>
    ''' Splits chaine at sep into TabData; "10,20,30" gives three entries with UBound 2.
    ''' </summary>
    Private Sub Explode(ByVal chaine As String, ByVal sep As String)
        TabData = Split(chaine, sep)
    End Sub
    ''' <summary>
    ''' Starts the on-screen keyboard only when no "osk" process is found, so repeated clicks do not
    ''' open several copies.
    ''' </summary>
    Private Sub Keyb()
        For Each proc As Process In System.Diagnostics.Process.GetProcessesByName("osk")
            If String.Compare(proc.ProcessName, "osk", True) = 0 Then
                Exit Sub
            End If
        Next
        Process.Start(osk)
    End Sub
    ''' <summary>
    ''' Kills the first "osk" process found, if any.
    ''' </summary>
    Private Sub KeyClosing()
        For Each proc As Process In System.Diagnostics.Process.GetProcessesByName("osk")
            If String.Compare(proc.ProcessName, "osk", True) = 0 Then
                proc.Kill()
                Exit Sub
            End If
        Next
    End Sub
    ''' <summary>
    ''' Opens and initialises Form2, then pushes the time-out settings, half number and starting
    ''' scores, followed by the player data, before hiding this form. In the second half each slot's
    ''' score is PointsOrg plus the saved score of the player now in that slot; with PointsOrg 0 and
    ''' player 3 saved at 7, a slot holding player 3 shows 7.
    ''' </summary>
    Private Sub ImgValider_Click(sender As Object, e As EventArgs) Handles ImgValider.Click
        Form2.Show()
        Form2.Init()
        Form2.NbTO = Nbtimout
        Form2.DispoTO = DispoTO
        Form2.EspaceTO = EspaceTO
        If MiTan = 1 Or MiTan = 0 Then
            Form2.LblScore1.Text = PointsOrg.ToString
            Form2.LblScore2.Text = PointsOrg.ToString
            Form2.LblScore3.Text = PointsOrg.ToString
            Form2.LblScore4.Text = PointsOrg.ToString
            Form2.NumMiTan = 1
        Else
            Form2.NumMiTan = 2
            Form2.LblScore1.Text = PointsOrg + RestScor(OrdreJou(1))
            Form2.LblScore2.Text = PointsOrg + RestScor(OrdreJou(2))
            Form2.LblScore3.Text = PointsOrg + RestScor(OrdreJou(3))
            Form2.LblScore4.Text = PointsOrg + RestScor(OrdreJou(4))
        End If
        Form2.Gereto()
        Form2.TOVisi()
        TransmetInfos()
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Stores Form2's four scores under player numbers rather than slots, so a new draw before the
    ''' next half still returns each player's own score. Convert.ToInt16 throws on text that is not
    ''' a number between -32768 and 32767.
    ''' </summary>
    Public Sub savescore()
        RestScor(OrdreJou(1)) = Convert.ToInt16(Form2.LblScore1.Text)
        RestScor(OrdreJou(2)) = Convert.ToInt16(Form2.LblScore2.Text)
        RestScor(OrdreJou(3)) = Convert.ToInt16(Form2.LblScore3.Text)
        RestScor(OrdreJou(4)) = Convert.ToInt16(Form2.LblScore4.Text)
    End Sub
    ''' <summary>
    ''' Closes the on-screen keyboard before closing the form.
    ''' </summary>
    Private Sub ImgQuit_Click(sender As Object, e As EventArgs) Handles ImgQuit.Click
        KeyClosing()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Full reset: Init also reallocates RestScor, so saved scores are cleared.
    ''' </summary>
    Private Sub ImgInit_Click(sender As Object, e As EventArgs) Handles ImgInit.Click
        KeyClosing()
        Init()
    End Sub
    ''' <summary>
    ''' Closes the keyboard and hides this button until a name box is clicked again.
    ''' </summary>
    Private Sub ImgNoClavier_Click(sender As Object, e As EventArgs) Handles ImgNoClavier.Click
        KeyClosing()
        ImgNoClavier.Visible = False
    End Sub
End Class
