' Builds a launcher window whose layout comes from Plateforme.ini, then scans the folder above the
' executable and its subfolders for programs, showing one clickable image tile per program that
' starts it. Read_pool must run before Init, because it fills the tile sizes, the exclusion list
' and the tile positions that Init and Affichage read. Liste_dossier fills LstFile with
' "name*folder\" entries, and tile number i (from 1) matches list index i-1 and position slot i.
' This links Affichage, ActionIma and the Locationi keys. All splitting goes through Explode,
' which overwrites the shared TabData.
Imports System.Drawing
Imports System.Windows.Forms
Imports System.IO
Imports System.Drawing.Imaging

Public Class Form1


    Dim PathImage As String ' déclaration d'une variable pour le chemin des Images
    Dim PathIni As String ' déclaration d'une variable pour le chemin du Fichier ini
    ''' <summary>
    ''' Startup folder of the application; the Images and ini folders and the control PICTURE paths
    ''' are built from it.
    ''' </summary>
    Public Shared Property Cheminorg As String
    Dim CheminImage As String
    ''' <summary>
    ''' Form-level counter, used as the loop variable in Init; Affichage declares its own local i.
    ''' </summary>
    Dim i As Integer
    Dim Nomfic As String
    Dim Pos As Integer
    ''' <summary>
    ''' Result of the latest Explode call; each call replaces it, so a caller must read its parts
    ''' before splitting again.
    ''' </summary>
    Dim TabData() As String
    Dim DossierParan As String
    ''' <summary>
    ''' "x,y" position string for each tile, indexed by tile number; filled by PositIma from
    ''' Locationi keys and extended by Init.
    ''' </summary>
    Dim TabPositImaAppli() As String
    Dim TabTaillImaAppli As String ' pour la grosseur des icon Applications
    Dim TailleReduite As String ' pour la grosseur des images réduites du mode groupe 
    ''' <summary>
    ''' Tile numbers that get the reduced size; Affichage tests them by substring, so "12" also
    ''' matches tiles 1 and 2.
    ''' </summary>
    Dim AppliReduite As String
    ''' <summary>
    ''' Executable names to leave out of the list, compared without case; slot 0 is left empty and
    ''' Liste_dossier starts at 1.
    ''' </summary>
    Dim AppliExcept() As String

    '---------------------------------------------------------------------------
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized
        Cheminorg = Application.StartupPath
        PathImage = Cheminorg & "\Images\"
        PathIni = Cheminorg & "\ini\Plateforme.ini"
        '--------------------------------------------------
        ' Slot 0 stays unused because tiles are numbered from 1.
        TabPositImaAppli = New String(1) {}

        ' One empty slot, so appended exclusions start at index 1.
        AppliExcept = New String(0) {}

        '-------------------------------------------------
        Read_pool()

        ' Init depends on the values Read_pool stored, so this order must be kept.
        Init()

    End Sub

    '---------------------------------------------------------------------------------------
    Private Sub Read_pool()

        ' A missing file leaves the sizes, exclusions and positions unset, and Init still runs
        ' after this.
        If File.Exists(PathIni) = False Then
            MessageBox.Show(PathIni & " Introuvable !")
            Exit Sub
        End If

        Try
            ' Any exception in the loop, such as a non-section line without "=" or a non-numeric
            ' value, ends the whole read at the first bad line, with one message; later lines are
            ' not applied.
            Using lecture As StreamReader = File.OpenText(PathIni)
                Dim ligne, Cle, Valeur, StrObjet As String
                Cle = ""
                Valeur = ""
                StrObjet = ""

                Do

                    Cle = ""
                    Valeur = ""
                    ligne = lecture.ReadLine

                    ' Lines of two characters or fewer, including the Nothing returned at end of
                    ' file, are skipped; "#" starts a comment line.
                    If Len(ligne) > 2 Then
                        If Mid(ligne, 1, 1) <> "#" Then
                            If Mid(ligne, 1, 1) = "[" Then
                                ' For "[PnlTop]" IndexOf("]") is 7, so Mid takes 6 characters from
                                ' position 2, giving "PnlTop"; Testobjet then creates the control
                                ' if needed.
                                StrObjet = Mid(ligne, 2, ligne.IndexOf("]") - 1)
                                Testobjet(StrObjet)
                            Else
                                ' The key stops two characters before "=", so lines are written
                                ' "Key = Value": for "Size = 10,20" IndexOf is 5 and Mid(1, 4)
                                ' gives "Size", and the value starts right after "=" and is
                                ' trimmed below.
                                Cle = Mid(ligne, 1, ligne.IndexOf("=") - 1)
                                Valeur = Mid(ligne, ligne.IndexOf("=") + 2, Len(ligne))
                            End If
                            Valeur = Valeur.Trim
                            ' Section header lines leave Cle empty, so only key lines are applied,
                            ' to the section last opened.
                            If Cle <> "" Then


                                '-------------------------------------------------------------------------------------
                                If UCase(StrObjet) = "ME" Then
                                    Select Case UCase(Cle)
                                        Case "LOCATION"
                                            Explode(Valeur, ",")
                                            ' TabData holds strings here; VB converts them to
                                            ' Integer for Point, Size and FromArgb.
                                            Me.Location = New Point(TabData(0), TabData(1))
                                        Case "SIZE"
                                            Explode(Valeur, ",")
                                            Me.Size = New Size(TabData(0), TabData(1))
                                        Case "BACKCOLOR"
                                            Explode(Valeur, ",")
                                            Me.BackColor = Color.FromArgb(TabData(0), TabData(1), TabData(2))
                                        Case "PICTURE"
                                            CheminImage = PathImage & Valeur
                                            If File.Exists(CheminImage) Then
                                                Me.BackgroundImage = Image.FromFile(CheminImage)
                                                Me.BackgroundImageLayout = ImageLayout.Stretch
                                            End If
                                    End Select
                                Else
                                    Select Case UCase(Cle)
                                        Case "LOCATION"
                                            Explode(Valeur, ",")
                                            ' The control is found by name, so the section name
                                            ' must match a control created by Testobjet or already
                                            ' on the form.
                                            Me.Controls(StrObjet).Location = New Point(TabData(0), TabData(1))
                                        Case "SIZE"
                                            Explode(Valeur, ",")
                                            Me.Controls(StrObjet).Size = New Size(TabData(0), TabData(1))
                                        Case "BACKCOLOR"
                                            ' Black is treated as a marker for a transparent
                                            ' background rather than as a colour.
                                            If Valeur = "0,0,0" Then
                                                Me.Controls(StrObjet).BackColor = Color.Transparent
                                            Else
                                                Explode(Valeur, ",")
                                                Me.Controls(StrObjet).BackColor = Color.FromArgb(TabData(0), TabData(1), TabData(2))
                                            End If
                                        Case "FORECOLOR"
                                            Explode(Valeur, ",")
                                            Me.Controls(StrObjet).ForeColor = Color.FromArgb(TabData(0), TabData(1), TabData(2))
                                        Case "TEXT"
                                            Me.Controls(StrObjet).Text = Valeur
                                        Case "FONT"
                                            Dim DvlStyle As FontStyle
                                            Explode(Valeur, ",")
                                            ' The third part picks the style; any word other than
                                            ' GRAS or NORMAL leaves DvlStyle at its default,
                                            ' Regular.
                                            If UCase(TabData(2).Trim) = "GRAS" Then
                                                DvlStyle = FontStyle.Bold
                                            ElseIf UCase(TabData(2).Trim) = "NORMAL" Then
                                                DvlStyle = FontStyle.Regular
                                            End If
                                            Dim DvlFont As New Font(TabData(0).Trim, CInt(TabData(1)), DvlStyle)
                                            Me.Controls(StrObjet).Font = DvlFont
                                        Case "VISIBLE"
                                            Me.Controls(StrObjet).Visible = CBool(Valeur)
                                        Case "PICTURE"
                                            ' Unlike the form's PICTURE, which reads from the
                                            ' Images folder, control pictures are relative to the
                                            ' startup folder.
                                            If File.Exists(Cheminorg & "\" & Valeur) Then
                                                Me.Controls(StrObjet).BackgroundImage = Image.FromFile(Cheminorg & "\" & Valeur)
                                                Me.Controls(StrObjet).BackgroundImageLayout = ImageLayout.Stretch
                                            End If
                                        Case "SIZEI"
                                            TabTaillImaAppli = Valeur
                                        Case "SIZEC"
                                            TailleReduite = Valeur
                                        Case "IMAREDUI"
                                            AppliReduite = Valeur

                                    End Select
                                End If

                                '----------------------------------------------------------------------------------

                                If InStr(UCase(Cle), "LOCATIONI") > 0 Then
                                    Explode(Valeur, ";")
                                    PositIma(TabData(0), CInt(TabData(1)))
                                End If

                                ' Any key containing EXCEPT adds its value as one more excluded
                                ' program name.
                                If InStr(UCase(Cle), "EXCEPT") > 0 Then
                                    System.Array.Resize(Of String)(AppliExcept, AppliExcept.Length + 1)
                                    AppliExcept(AppliExcept.Length - 1) = Valeur

                                End If

                            End If
                        End If
                    End If

                Loop Until ligne Is Nothing

            End Using


        Catch ex As Exception
            MessageBox.Show("Erreur Dans le fichier 'Plateforme.Ini' !", "Configuration", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    ' Création des Controles du formulaire principal
    Private Sub Testobjet(ByVal Objettst As String)

        Dim monObjet As System.Windows.Forms.Control ' monobjet est un controle du form1
        Dim trouver As Boolean = False ' initialisation de la variable trouver
        ' The form's own section and the exclusion section describe no control, so nothing is
        ' created for them.
        Select Case Mid(Objettst, 1, 2)
            Case "ME"
                Exit Sub
        End Select


        If Objettst.ToUpper = "EXCEPTAPPLI" Then
            Exit Sub
        End If

        ' A control already on the form, from the designer or an earlier section, is reused and
        ' not created again.
        For Each monObjet In Me.Controls
            If monObjet.Name = Objettst Then
                trouver = True
                Exit Sub
            End If
        Next

        If trouver = False Then
            ' The prefix of the section name picks the control type, without case; other prefixes
            ' add nothing.
            Select Case Mid(Objettst, 1, 3).ToUpper
                Case "PNL"
                    Dim NewPNL As New Panel
                    NewPNL.Name = Objettst
                    Me.Controls.Add(NewPNL)
                Case "LBL"
                    Dim NewLBL As New Label
                    NewLBL.Name = Objettst
                    Me.Controls.Add(NewLBL)
                Case "IMG"
                    Dim Newimg As New PictureBox
                    Newimg.Name = Objettst
                    Me.Controls.Add(Newimg)
                Case "PIC"
                    Dim Newimg As New PictureBox
                    Newimg.Name = Objettst
                    Me.Controls.Add(Newimg)

            End Select
        End If
    End Sub

    Private Sub PositIma(ByVal Posi As String, ByVal ran As Integer)

        ' The array grows to fit the slot; with length 2 and ran 5 it becomes length 6, and slots
        ' 2 to 4 stay Nothing until filled.
        If TabPositImaAppli.Length < ran + 1 Then System.Array.Resize(Of String)(TabPositImaAppli, ran + 1)
        TabPositImaAppli(ran) = Posi

    End Sub
    Private Sub Init()

        LstFile.Items.Clear()
        ' Programs are searched from the parent of the startup folder down through all its
        ' subfolders.
        Dim repParan As DirectoryInfo = Directory.GetParent(Cheminorg)
        DossierParan = repParan.FullName
        Liste_dossier(DossierParan)

        ' Count - 1 positions exist, because slot 0 is unused; each program beyond them needs a
        ' default position.
        If LstFile.Items.Count > TabPositImaAppli.Count - 1 Then

            Dim Axe As Integer = 20
            Dim ord As Integer = 200
            Dim Valeur As String
            Dim GestionIni As New GerIni

            ' With 2 stored positions (array length 3) and 5 programs, i runs 3 to 5 and gets
            ' "20,200", "20,300" and "20,400", each written back as a Locationi key so the next
            ' start reads it.
            For i = TabPositImaAppli.Count To LstFile.Items.Count
                Valeur = Axe & "," & ord
                GestionIni.SetCle(PathIni, "LstAppli", "Locationi" & i.ToString, Valeur & ";" & i.ToString)
                System.Array.Resize(Of String)(TabPositImaAppli, i + 1)

                TabPositImaAppli(i) = Valeur
                ord = ord + 100

            Next
        End If

        Affichage()
    End Sub


    Private Sub Affichage()

        Dim i As Integer = 1
        Dim Axe As Integer
        Dim ord As Integer

        ' Both size settings are "width,height"; Affichage needs SIZEI and SIZEC from the ini.
        Explode(TabTaillImaAppli, ",")

        Dim LargIma As Integer = CInt(TabData(0))
        Dim LongIma As Integer = CInt(TabData(1))

        Explode(TailleReduite, ",")
        Dim LargImaRed As Integer = CInt(TabData(0))
        Dim LongImaRed As Integer = CInt(TabData(1))

        Dim ficime As String


        For Each lstvalue As String In LstFile.Items


            ' Tile i reads slot i, which Init has made sure exists for every list entry.
            Explode(TabPositImaAppli(i), ",")
            Axe = CInt(TabData(0))
            ord = CInt(TabData(1))


            Dim PBIMA(LstFile.Items.Count) As PictureBox
            PBIMA(i) = New PictureBox
            Controls.Add(PBIMA(i))
            Explode(lstvalue, "*")

            ' For "Calc.exe*C:\Apps\Calc\" InStr finds the dot at 5, LSet keeps "Calc.", and the
            ' icon path is "C:\Apps\Calc\images\Calc.jpg".
            ficime = TabData(1) & "images\" & LSet(TabData(0), InStr(TabData(0), ".")) & "jpg"

            With PBIMA(i) ' Images des Icons d'applications

                .Location = New Point(Axe, ord)
                If InStr(AppliReduite, i.ToString) > 0 Then
                    .Size = New Size(LargImaRed, LongImaRed)
                Else
                    .Size = New Size(LargIma, LongIma)
                End If

                ' The tile number is kept as the name so ActionIma can find the list entry again.
                .Name = i.ToString
                If File.Exists(ficime) Then
                    .BackgroundImage = Image.FromFile(ficime)
                    .BackgroundImageLayout = ImageLayout.Stretch
                Else

                    ' Without the program's own image, a shared placeholder from the Images folder
                    ' is used; if that is missing too, the tile has no image.
                    If File.Exists(PathImage & "Sansimage.jpg") Then
                        .BackgroundImage = Image.FromFile(PathImage & "Sansimage.jpg")
                        .BackgroundImageLayout = ImageLayout.Stretch
                    End If

                End If

            End With

            ' Any mouse button on a tile starts its program.
            AddHandler PBIMA(i).MouseDown, AddressOf ActionIma
            Me.Controls.AddRange(New Control() {PBIMA(i)})


            i = i + 1
        Next
    End Sub

    Private Sub ActionIma(ByVal sender As Object, ByVal e As MouseEventArgs)

        ' Tiles are numbered from 1 and list items from 0, hence the minus one.
        LstFile.SelectedIndex = CInt(CType(sender, PictureBox).Name) - 1
        Dim Chaine As String = LstFile.SelectedItem.ToString
        Explode(Chaine, "*")

        ' Folder and file name are joined to make the full path; nothing starts if the file no
        ' longer exists.
        If File.Exists(TabData(1) & TabData(0)) Then

            Try
                Dim MonProcess As New System.Diagnostics.Process

                With MonProcess.StartInfo
                    ' Shell execute starts the file through the system, as a double click would.
                    .UseShellExecute = True
                    .FileName = TabData(1) & TabData(0)
                End With

                MonProcess.Start()

            Catch ex As Exception

                MessageBox.Show("Problème au lancement de l'application !")  'ex est un exemple si on veut afficher le message d'erreur

            End Try

        End If

    End Sub

    Private Sub Liste_dossier(ByVal PathBoucle As String)

        ' List order decides tile numbers: first this folder's files, then each subfolder depth
        ' first, so moving programs shifts which stored position each tile gets.
        Dim Dossier As DirectoryInfo = My.Computer.FileSystem.GetDirectoryInfo(PathBoucle)

        Dim Fichiers() As FileInfo = Dossier.GetFiles()
        Dim Rencontre As Boolean

        LstFile.BeginUpdate()

        For Each FichierND As IO.FileInfo In Fichiers

            ' FileInfo.Name holds no folder, so Pos is 0 and Nomfic is the whole file name.
            Pos = InStrRev(FichierND.Name, "\")
            Nomfic = Mid(FichierND.Name, Pos + 1)
            Rencontre = False
            ' This is a case-sensitive substring test anywhere in the name, not only on the
            ' extension.
            If InStr(Nomfic, "exe") > 0 Then

                Dim nb As Integer
                For nb = 1 To AppliExcept.Count - 1

                    If UCase(AppliExcept(nb)) = UCase(Nomfic) Then
                        Rencontre = True
                        Exit For
                    End If

                Next

                ' Entries are stored as "name*folder\", which Affichage and ActionIma split on
                ' "*".
                If Rencontre = False Then LstFile.Items.Add(Nomfic & "*" & PathBoucle & "\")


            End If

        Next

        LstFile.EndUpdate()

        For Each SousDossier As String In Directory.GetDirectories(PathBoucle) ' Récupère la liste des sous-dossiers
            Liste_dossier(SousDossier)

        Next
    End Sub


    ''' <summary>
    ''' End stops the application at once, without the normal form closing events.
    ''' </summary>
    Private Sub ImgQuit_Click(sender As Object, e As EventArgs) Handles ImgQuit.Click
        End
    End Sub

    Private Sub Explode(ByVal chaine As String, ByVal sep As String)
        TabData = Split(chaine, sep)

    End Sub

End Class
