' Runs a setup form that uses a binary key file beside the executable to decide whether to offer
' installation, uninstallation to a removable drive or reinstallation to C:. On load it creates
' the key file if it is absent, then reads and checks it, and branches on Secur.Dejainst into a
' state kept in Action; the buttons then act on that state. Installing needs the typed answer to
' match Secur.CodeReponse. Uninstalling copies the application folder to a chosen drive, stamps
' the copied key file's last-access time and writes a deactivation code, and reinstalling goes
' ahead only if that stamp is found again.
Imports System.IO

Public Class Form1

#Region "Propriétés"
    ''' <summary>
    ''' Folder of the running executable; it is the source of every copy and holds the key file.
    ''' </summary>
    ReadOnly Cheminorg As String = Application.StartupPath
    ReadOnly PassBin As String = Cheminorg & "\CleCompteur.bin"
    ''' <summary>
    ''' Root of the target drive, for example "E:\"; "ABF" is appended to it to form the copy
    ''' destination.
    ''' </summary>
    Dim UniteChx As String
    ''' <summary>
    ''' Mode set in Form1_Load: 0 nothing chosen, 1 uninstall, 2 reinstall; ActionInstal and KelDriv
    ''' branch on it.
    ''' </summary>
    Dim Action As Integer
    Dim LecturDate As DateTime
#End Region
#Region "Controles de Mémoire"
    ''' <summary>
    ''' Win32 call that fills the bytes free to the caller, the total bytes and the total free bytes
    ''' for a directory, and returns zero on failure.
    ''' </summary>
    Private Declare Function GetDiskFreeSpaceEx Lib "kernel32" Alias "GetDiskFreeSpaceExA" (ByVal lpDirectoryName As String, ByRef lpFreeBytesAvailableToMe As Long, ByRef lpTotalNumberOfBytes As Long, ByRef lpTotalNumberOfFreeBytes As Long) As Integer
#End Region

    Private Sub Settings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Centrage de la fenêtre
        Call CenterToScreen()
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' si premiere install cration de la cle binaire
        If Not File.Exists(PassBin) Then : Dim CodeAcc = "Compteur"
            Dim CodeRep = "QHsTEj5d"
            Secur.CodeBase = CodeAcc
            Secur.CodeReponse = CodeRep
            Secur.ForInstYN = 0
            Secur.Stringcle = Nothing
            Secur.Stringcle = New Byte(1024) {}
            Secur.CreeFichier() : End If
        ' Access time captured before the key file is read below; ActionInstal compares it with
        ' Donnedate.
        LecturDate = File.GetLastAccessTime(PassBin)
        'Si la lecture du fichier cle est OK alors l'appli est installée
        If Secur.LectureFichier = True Then
            'verification si l'installation est conforme
            If Secur.VerifFichier() = True Then : Action = 0
                Select Case Secur.Dejainst()
                    Case 0 'premiere installation = Go pour installer
                        Secur.GenereCode()
                        Lblquestion.Text = Secur.CodeBase
                        PnlInstal.Visible = True
                    Case 1 'l'appli est deja installée à la racine DONC on DESINSTALLE
                        Secur.VerifConforme()
                        ' The stored "MonCode" gates uninstalling: Nothing ends the program, an
                        ' empty value or the deactivation marker continues, and any other value
                        ' that differs from Secur.CodeBase ends the program.
                        Secur.RecupCodes() : Dim Readkey As String = Secur.FnRead("MonCode")
                        If Readkey Is Nothing Then : End
                        Else : If Readkey.Length > 0 And Readkey <> "AAAAAAAA" Then : If Not Readkey = Secur.CodeBase Then : End : End If : End If : End If
                        Btndeinstal.Text = "DESINSTALLER"
                        Btndeinstal.BackColor = Color.FromArgb(128, 0, 0)
                        Btndeinstal.ForeColor = Color.FromArgb(200, 200, 200)
                        Btndeinstal.Visible = True
                        Action = 1
                    Case 2 'Autoriser une nouvelle Install
                        Btndeinstal.Text = "REINSTALLER"
                        Btndeinstal.BackColor = Color.FromArgb(0, 128, 0)
                        Btndeinstal.ForeColor = Color.FromArgb(200, 200, 200)
                        Btndeinstal.Visible = True
                        PnlInstal.Visible = True
                        Action = 2
                End Select
            End If
        End If
    End Sub

    Private Sub BtnValid_Click(sender As Object, e As EventArgs) Handles BtnValid.Click
        Call Install()
    End Sub

    Private Sub Btndeinstal_Click(sender As Object, e As EventArgs) Handles Btndeinstal.Click
        Call ActionInstal()
    End Sub

    Private Sub Install()
        ' Exact, case-sensitive comparison; success records ForInstYN 1 and the base code and then
        ' exits, while failure clears the box for another try.
        If Secur.CodeReponse = TxtReponse.Text Then
            Secur.ForInstYN = 1 : Secur.CreeFichier() : Secur.FnWrite(Secur.CodeBase)
            MessageBox.Show("Programme Installé", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        Else
            MessageBox.Show("Code non accepté", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TxtReponse.Text = ""
        End If
    End Sub

    Private Sub ActionInstal()
        Dim tmpres As DialogResult
        Select Case Action
            Case 1 'Desinstall
                tmpres = MessageBox.Show("Voulez-vous vraiment désinstaller", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If tmpres = DialogResult.Yes Then
                    ' This only lists removable drives, repeating until one is ready or the user
                    ' cancels; the copy happens in BtnChoix_Click once a drive is chosen.
                    Call KelDriv(IO.DriveType.Removable, "Aucun Support externe détecté", "Inserrer une clé et réessayer")
                End If
            Case 2 'Reinstall
                ' The drive search only confirms that a fixed drive exists, because the target is
                ' then forced to C:\.
                Call KelDriv(IO.DriveType.Fixed, "Aucun Support interne détecté", "")
                UniteChx = "C:\"
                Dim TmpDate As DateTime = Donnedate()
                ' Equality means the key file still carries the access time that Changedate
                ' stamped during uninstall; any other time ends with an error.
                If TmpDate = LecturDate Then
                    Secur.RecupCodes()
                    Secur.ForInstYN = 1 : Secur.CreeFichier()
                    ' Copie du répértoire d'installation
                    Try : Call CopieDir(Cheminorg, UniteChx & "ABF") : Catch
                        tmpres = MessageBox.Show("Copie de l'application sur C:\", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try
                    Secur.FnWrite(Secur.CodeBase)
                    tmpres = MessageBox.Show("Votre programmme est opérationnel", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    If tmpres = DialogResult.OK Then : End : End If
                Else
                    tmpres = MessageBox.Show("Le Programme a rencontré un problème", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    If tmpres = DialogResult.OK Then : End : End If
                End If
        End Select
    End Sub

    Private Sub BtnChoix_Click(sender As Object, e As EventArgs) Handles BtnChoix.Click
        '-------------------------------Affectation des variables d'instal------------------------------------'
        UniteChx = CboChx.Text
        '-------------------------------Contrôle de l'espace de la clé----------------------------'
        Dim MemLibre As Double = MemDispo()
        Dim ClaTaill As New DossierTaille
        Call ClaTaill.Taille_dossier(Cheminorg)
        Dim TailleAppli As Double = ClaTaill.GetTailledDir()
        '---------------------------------------------------------------------------------------------'
        If MemLibre > TailleAppli + 100000 Then : Secur.ForInstYN = 2 : Secur.CreeFichier()
            'Copie du répértoire d'installation
            Call CopyDir(New IO.DirectoryInfo(Cheminorg), New IO.DirectoryInfo(UniteChx & "ABF"))
            Call CopieDir(Cheminorg, UniteChx & "ABF")
            ' Stamps the copied key file so that a later Case 2 in ActionInstal accepts it.
            Call Changedate(UniteChx & "ABF\CleCompteur.bin")
            ' Form1_Load lets this marker through its code check.
            Secur.FnWrite("AAAAAAAA") 'Desactivation du soft sans suppression
            Dim Auto As Integer = MessageBox.Show("Votre programmme est correctement désinstallé", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If Auto = vbOK Then : End : End If
        End If
    End Sub


#Region "Recherches de lecteurs"
    ''' <summary>
    ''' Returns the bytes free to the caller on UniteChx, as a Double; if the API call fails it
    ''' warns and ends the program.
    ''' </summary>
    Private Function MemDispo() As Double
        Dim bbuf As Double = 0
        Dim fud As Long
        Dim totb As Long
        Dim freetb As Long
        Dim ri As Integer = GetDiskFreeSpaceEx(UniteChx, fud, totb, freetb)
        If ri = vbFalse Then
            Call MessageBox.Show("Défaut pour l'accès à la Clé", "", MessageBoxButtons.OK, MessageBoxIcon.Warning) : End
        Else
            bbuf = fud
        End If
        Return bbuf
    End Function
#End Region

#Region "Outils copie dossiers"
    ''' <summary>
    ''' Recursively recreates only the folder tree of oSource under oDestination; file contents are
    ''' copied by CopieDir.
    ''' </summary>
    Private Function CopyDir(ByVal oSource As IO.DirectoryInfo, ByVal oDestination As IO.DirectoryInfo) As Boolean
        Dim bReturn As Boolean = True
        Try
            oDestination.Create()
            For Each oDirInfo As IO.DirectoryInfo In oSource.GetDirectories
                CopyDir(oDirInfo, oDestination.CreateSubdirectory(oDirInfo.Name))
            Next
        Catch ex As Exception
            bReturn = False
        End Try
        Return bReturn
    End Function

    ''' <summary>
    ''' Copies the whole tree, files included, and overwrites existing files; only
    ''' FileNotFoundException is caught here, so other errors reach the caller.
    ''' </summary>
    Private Sub CopieDir(PathOrg As String, PathDest As String)
        Try : My.Computer.FileSystem.CopyDirectory(PathOrg, PathDest, True)
        Catch exp As IO.FileNotFoundException
            MsgBox(exp.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the folder and everything in it.
    ''' </summary>
    Private Sub EraseDir(Dossierraz As String)
        Dim dInfo As New IO.DirectoryInfo(Dossierraz)
        dInfo.Delete(True)
    End Sub
#End Region

#Region "Ajustement date du fichier secu"
    Private Sub Changedate(Fichsecu As String)
        ' This timestamp must stay identical to the one in Donnedate, or the reinstall check in
        ' ActionInstal fails.
        Dim Sdt As DateTime = New DateTime(2021, 7, 14)
        Dim fil As String = Fichsecu
        Call IO.File.SetLastAccessTime(fil, Sdt)
    End Sub

    Private Function Donnedate() As DateTime
        Dim Sdt As DateTime = New DateTime(2021, 7, 14)
        Return Sdt
    End Function
#End Region

#Region "Affichage des Lecteurs"
    ''' <summary>
    ''' Fills CboChx with the ready drives of the given type and returns True if it added at least
    ''' one.
    ''' </summary>
    Private Function AffDrives(TypeLecteur As IO.DriveType) As Boolean
        Dim Rep As Boolean = False
        CboChx.Items.Clear()
        For Each Lecteur As IO.DriveInfo In My.Computer.FileSystem.Drives
            If Lecteur.IsReady Then : If Lecteur.DriveType = TypeLecteur Then : CboChx.Items.Add(Lecteur.Name) : Rep = True : End If : End If
        Next
        Return Rep
    End Function

    Private Sub KelDriv(TypeLecteur As IO.DriveType, Mes1 As String, Mes2 As String)
        'recherche du lecteur en fonction du type
        Dim tmpres As Boolean = False
        ' Repeats until a matching drive is found; Cancel ends the whole program.
        Do Until tmpres : tmpres = AffDrives(TypeLecteur)
            If tmpres = False Then : Dim rep = MessageBox.Show(Mes1, Mes2, MessageBoxButtons.RetryCancel, MessageBoxIcon.Information)
                If rep = DialogResult.Cancel Then : End : End If
            End If
        Loop
        'Affichage choix des lecteurs
        If Action = 1 And CboChx.Items.Count >= 1 Then : PnlChx.Visible = True : CboChx.SelectedIndex = 0 : End If
    End Sub

#End Region

End Class
