' Les travaux de l'installateur, dans l'ordre où l'utilisateur les rencontre. Chaque étape tourne
' dans son processus ; la clé et MonCode passent de l'une à l'autre comme sur une machine.
Public Class InstallTests
    Implements IDisposable
    ''' <summary>
    ''' Registry key whose MonCode value the tests read and change; the constructor captures it and
    ''' Dispose puts it back.
    ''' </summary>
    Const MyKey As String = "HKEY_CURRENT_USER\Software\Compteur\MyKey"
    ''' <summary>
    ''' xUnit builds a new instance for each test, so this holds the user's value from just before
    ''' that test, or Nothing when the value did not exist.
    ''' </summary>
    ReadOnly MonCodeAvant As Object = Registry.GetValue(MyKey, "MonCode", Nothing)
    ''' <summary>
    ''' Secur is found by name in the SetUpCpt assembly; Appel, Champ and Fixe reach its methods and
    ''' fields through this Type.
    ''' </summary>
    ReadOnly Secur As Type = GetType(SetUpCpt.Form1).Assembly.GetType("SetUpCpt.Secur")
    ''' <summary>
    ''' Key file beside the executable. Neuf deletes it so that the next launch writes a fresh one,
    ''' and Etat reads the state back from it.
    ''' </summary>
    ReadOnly Cle As String = Path.Combine(Application.StartupPath, "CleCompteur.bin")
    ''' <summary>
    ''' The trailing slash lets the tests build paths by plain concatenation, as in Lecteur &amp;
    ''' "ABF/SetUpCpt.exe".
    ''' </summary>
    ReadOnly Lecteur As String = Path.Combine(Path.GetTempPath, "lecteur-abf") & "/"
    ''' <summary>
    ''' Access time that the uninstall is expected to leave on the copied key, and that the
    ''' reinstall test sets on the local key before launching.
    ''' </summary>
    ReadOnly Tamponnee As New DateTime(2021, 7, 14)

    ''' <summary>Rend à l'utilisateur le MonCode qu'il avait avant le test, et efface la copie.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' CreateSubKey opens the key or recreates it, because Neuf and
        ' MonCode_absent_arrete_le_programme delete the whole Software\Compteur tree.
        Using k As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\Compteur\MyKey")
            ' Passing False to DeleteValue means no exception when the value is already gone.
            If MonCodeAvant Is Nothing Then k.DeleteValue("MonCode", False) Else k.SetValue("MonCode", MonCodeAvant)
        End Using
        ' Removes the drive folder together with any ABF copy written into it.
        If Directory.Exists(Lecteur) Then Directory.Delete(Lecteur, True)
    End Sub

    ''' <summary>
    ''' Show raises the form's Load, so the key is read or written before the caller looks up any
    ''' control.
    ''' </summary>
    Private Function Lance() As SetUpCpt.Form1
        Dim f As New SetUpCpt.Form1
        f.Show()
        Return f
    End Function

    Private Function MonCode() As String
        Return CStr(Appel(Secur, "FnRead", "MonCode"))
    End Function

    ''' <summary>Etat de la clé sur le disque (0 non installé, 1 installé, 2 désinstallé).</summary>
    Private Function Etat() As Integer
        ' LectureFichier runs first so that Dejainst reports the key as it is on disk now, and not
        ' a state left in Secur by an earlier read.
        Appel(Secur, "LectureFichier")
        Return CInt(Appel(Secur, "Dejainst"))
    End Function

    ''' <summary>Etape : premier lancement sur une machine neuve.</summary>
    Public Sub Neuf()
        ' Also removes gros.bin, which the no-space test creates, so a leftover file cannot
        ' distort a later copy.
        File.Delete(Cle)
        File.Delete(Path.Combine(Application.StartupPath, "gros.bin"))
        ' The False argument keeps this from throwing when the tree is already absent.
        Registry.CurrentUser.DeleteSubKeyTree("Software\Compteur", False)
        If Directory.Exists(Lecteur) Then Directory.Delete(Lecteur, True)
        ' This launch on a bare machine writes the key in state 0.
        Lance()
    End Sub

    ''' <summary>Etape : l'utilisateur donne le bon code de réponse.</summary>
    Public Sub Installe()
        Neuf()
        Dim f As SetUpCpt.Form1 = Lance()
        ' CodeReponse is read only after the form is shown, so it belongs to the codes of this
        ' launch.
        Ctl(f, "TxtReponse").Text = CStr(Champ(Secur, "CodeReponse"))
        ' AttendFin is the same wrapper the tests use around the launches and clicks after which
        ' the program is expected to stop.
        AttendFin(Sub() Clic(Ctl(f, "BtnValid")))
    End Sub

    ''' <summary>Etape : désinstallation vers un dossier qui tient lieu de clé USB.</summary>
    Public Sub Desinstalle()
        ' Nothing as the check: the step only has to leave the uninstalled state for the steps
        ' that follow.
        DesinstalleVers(Nothing)
    End Sub

    ''' <summary>
    ''' verif carries the caller's checks to AttendFin, next to the uninstall click.
    ''' </summary>
    Private Sub DesinstalleVers(verif As Action)
        Dim f As SetUpCpt.Form1 = Lance()
        Dim choix As ComboBox = CType(Ctl(f, "CboChx"), ComboBox)
        ' The folder has to exist before it is offered as the target, because the uninstall copies
        ' an ABF folder into it.
        Directory.CreateDirectory(Lecteur)
        choix.Items.Add(Lecteur)
        choix.SelectedIndex = 0
        AttendFin(Sub() Clic(Ctl(f, "BtnChoix")), verif)
    End Sub

    <Fact>
    Public Sub Premier_lancement_ecrit_une_cle_non_installee_et_montre_le_code()
        If Relance() Then Return
        ' With the key gone, the launch behaves as a first launch.
        File.Delete(Cle)
        Dim f As SetUpCpt.Form1 = Lance()
        Assert.True(File.Exists(Cle))
        Assert.Equal(0, Etat())
        Assert.True(Ctl(f, "PnlInstal").Visible)
        ' The question shown is Secur's CodeBase, eight characters long.
        Assert.Equal(CStr(Champ(Secur, "CodeBase")), Ctl(f, "Lblquestion").Text)
        Assert.Equal(8, Ctl(f, "Lblquestion").Text.Length)
    End Sub

    <Fact>
    Public Sub Installer_refuse_un_mauvais_code_et_vide_le_champ()
        If Relance() Then Return
        Neuf()
        Dim f As SetUpCpt.Form1 = Lance()
        Ctl(f, "TxtReponse").Text = "mauvais!"
        Clic(Ctl(f, "BtnValid"))
        ' Exactly one message box, the refusal, and no install message.
        Assert.Equal({"Code non accepté"}, Messages)
        ' The answer box is emptied so that another code can be typed.
        Assert.Equal("", Ctl(f, "TxtReponse").Text)
        Assert.Equal(0, Etat())
    End Sub

    <Fact>
    Public Sub Installer_avec_le_bon_code_installe_et_enregistre_MonCode()
        If Relance() Then Return
        Neuf()
        Dim f As SetUpCpt.Form1 = Lance()
        ' CodeBase is read before the click so that it can be compared with MonCode once the
        ' program is installed.
        Dim code As String = CStr(Champ(Secur, "CodeBase"))
        Ctl(f, "TxtReponse").Text = CStr(Champ(Secur, "CodeReponse"))
        AttendFin(Sub() Clic(Ctl(f, "BtnValid")),
                  Sub()
                      Assert.Equal({"Programme Installé"}, Messages)
                      Assert.Equal(1, Etat())
                      Assert.Equal(code, MonCode())
                  End Sub)
    End Sub

    <Fact>
    Public Sub Desinstaller_sans_support_externe_propose_de_reessayer()
        ' Relance receives the steps to run before this test, in order, with the test itself last;
        ' Installe leaves an installed key.
        If Relance(NameOf(Installe), NameOf(Desinstaller_sans_support_externe_propose_de_reessayer)) Then Return
        Dim f As SetUpCpt.Form1 = Lance()
        ' An installed key labels the button DESINSTALLER.
        Assert.Equal("DESINSTALLER", Ctl(f, "Btndeinstal").Text)
        ' Answers for the message boxes, in order: Yes confirms the uninstall, and Cancel declines
        ' the retry offered when no external drive is found.
        Reponses.Enqueue(DialogResult.Yes)
        Reponses.Enqueue(DialogResult.Cancel)
        AttendFin(Sub() Clic(Ctl(f, "Btndeinstal")),
                  Sub() Assert.Equal({"Voulez-vous vraiment désinstaller", "Aucun Support externe détecté"}, Messages))
    End Sub

    <Fact>
    Public Sub Desinstaller_copie_le_dossier_sur_le_support_et_desactive()
        If Relance(NameOf(Installe), NameOf(Desinstaller_copie_le_dossier_sur_le_support_et_desactive)) Then Return
        DesinstalleVers(Sub()
                            Assert.Equal({"Votre programmme est correctement désinstallé"}, Messages)
                            Assert.Equal(2, Etat())
                            ' The program and its key are copied under ABF on the drive.
                            Assert.True(File.Exists(Lecteur & "ABF/SetUpCpt.exe"))
                            ' The copied key carries the Tamponnee access time, which the
                            ' reinstall test relies on.
                            Assert.Equal(Tamponnee, File.GetLastAccessTime(Lecteur & "ABF/CleCompteur.bin"))
                            ' Once uninstalled, MonCode reads AAAAAAAA instead of CodeBase.
                            Assert.Equal("AAAAAAAA", MonCode())
                        End Sub)
    End Sub

    <Fact>
    Public Sub Reinstaller_la_copie_tamponnee_reactive_le_programme()
        ' Installe and then Desinstalle run first, so the local key is in state 2 when this body
        ' starts.
        If Relance(NameOf(Installe), NameOf(Desinstalle), NameOf(Reinstaller_la_copie_tamponnee_reactive_le_programme)) Then Return
        File.SetLastAccessTime(Cle, Tamponnee)      ' la clé de la copie, comme Changedate l'a marquée
        Dim f As SetUpCpt.Form1 = Lance()
        ' A key in state 2 labels the button REINSTALLER.
        Assert.Equal("REINSTALLER", Ctl(f, "Btndeinstal").Text)
        AttendFin(Sub() Clic(Ctl(f, "Btndeinstal")),
                  Sub()
                      ' Mono n'a pas de lecteur C: : la copie vers C:\ABF y est refusée et signalée avant.
                      Assert.Equal("Votre programmme est opérationnel", Messages.Last)
                      ' Back to state 1, with MonCode holding CodeBase again.
                      Assert.Equal(1, Etat())
                      Assert.Equal(CStr(Champ(Secur, "CodeBase")), MonCode())
                  End Sub)
    End Sub

    <Fact>
    Public Sub Reinstaller_une_cle_non_tamponnee_est_refuse()
        ' Same setup as the previous test, but the key keeps the access time it had, without
        ' Tamponnee.
        If Relance(NameOf(Installe), NameOf(Desinstalle), NameOf(Reinstaller_une_cle_non_tamponnee_est_refuse)) Then Return
        Dim f As SetUpCpt.Form1 = Lance()
        AttendFin(Sub() Clic(Ctl(f, "Btndeinstal")),
                  Sub()
                      ' Refused with one message: the state stays 2 and MonCode stays AAAAAAAA.
                      Assert.Equal({"Le Programme a rencontré un problème"}, Messages)
                      Assert.Equal(2, Etat())
                      Assert.Equal("AAAAAAAA", MonCode())
                  End Sub)
    End Sub

    ''' <summary>Etape : une copie de sauvegarde de la clé installée.</summary>
    Public Sub GardeCle()
        ' Overwrites any earlier copy. Taken right after Installe, the copy holds the key in state
        ' 1.
        File.Copy(Cle, Cle & ".sauve", True)
    End Sub

    <Fact>
    Public Sub MonCode_AAAAAAAA_laisse_desinstaller_une_cle_installee()
        ' GardeCle runs before Desinstalle, so the saved key is in state 1 while MonCode is
        ' already AAAAAAAA.
        If Relance(NameOf(Installe), NameOf(GardeCle), NameOf(Desinstalle), NameOf(MonCode_AAAAAAAA_laisse_desinstaller_une_cle_installee)) Then Return
        File.Copy(Cle & ".sauve", Cle, True)        ' le dossier installé, remis depuis sa copie
        Assert.Equal("AAAAAAAA", MonCode())
        ' A key in state 1 together with MonCode AAAAAAAA still labels the button DESINSTALLER.
        Assert.Equal("DESINSTALLER", Ctl(Lance(), "Btndeinstal").Text)
    End Sub

    <Fact>
    Public Sub MonCode_absent_arrete_le_programme()
        If Relance(NameOf(Installe), NameOf(MonCode_absent_arrete_le_programme)) Then Return
        ' Without the False argument this throws if the tree is missing, which cannot happen here
        ' because Installe has just written MonCode.
        Registry.CurrentUser.DeleteSubKeyTree("Software\Compteur")
        AttendFin(Sub() Lance())
    End Sub

    <Fact>
    Public Sub MonCode_d_une_autre_installation_arrete_le_programme()
        If Relance(NameOf(Installe), NameOf(MonCode_d_une_autre_installation_arrete_le_programme)) Then Return
        ' Stores a MonCode through FnWrite that matches neither CodeBase nor AAAAAAAA before the
        ' launch.
        Appel(Secur, "FnWrite", "ZZZZZZZZ")
        AttendFin(Sub() Lance())
    End Sub

    <Fact>
    Public Sub Desinstaller_sans_place_sur_le_support_ne_change_rien()
        If Relance(NameOf(Installe), NameOf(Desinstaller_sans_place_sur_le_support_ne_change_rien)) Then Return
        Dim gros As String = Path.Combine(Application.StartupPath, "gros.bin")
        Using fs As New FileStream(gros, FileMode.Create)
            ' 1L << 42 is 2^42 bytes, 4 TiB. The summed file lengths of the folder, the way
            ' DossierTaille counts them, are then larger than any drive's free space.
            fs.SetLength(1L << 42)          ' fichier creux plus grand que tout support
        End Using
        Try
            Dim f As SetUpCpt.Form1 = Lance()
            Dim choix As ComboBox = CType(Ctl(f, "CboChx"), ComboBox)
            Directory.CreateDirectory(Lecteur)
            choix.Items.Add(Lecteur)
            choix.SelectedIndex = 0
            Clic(Ctl(f, "BtnChoix"))
            ' No message box at all: the lack of space ends the uninstall silently.
            Assert.Empty(Messages)
            ' Nothing changed: the key is still installed, no ABF folder exists on the drive, and
            ' MonCode is still CodeBase.
            Assert.Equal(1, Etat())
            Assert.False(Directory.Exists(Lecteur & "ABF"))
            Assert.Equal(CStr(Champ(Secur, "CodeBase")), MonCode())
        Finally
            ' Deleted even when an assertion fails, since otherwise only Neuf would remove it, at
            ' the next fresh start.
            File.Delete(gros)
        End Try
    End Sub
End Class
