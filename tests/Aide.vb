' Outils partagés des tests : chaque test d'écran tourne dans un processus fils (ce même exe lancé
' par mono), pour que Application.StartupPath soit le dossier des tests, où la compilation copie
' les fichiers du programme testé (ini, images…), et qu'un End du programme ne termine que ce
' processus.

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Aide
    Dim Fils As Boolean
    Dim FinAttendue As Boolean
    Dim VerifFin As Action
    ''' <summary>Textes des MessageBox fermées par le test, dans l'ordre.</summary>
    Public Messages As New List(Of String)
    ''' <summary>Réponses à donner aux MessageBox suivantes (OK quand la file est vide).</summary>
    Public Reponses As New Queue(Of DialogResult)
    ''' <summary>Appelée à chaque MessageBox, avant qu'elle soit fermée : ce que l'écran montre alors.</summary>
    Public AuMessage As Action
    WithEvents Fermeur As New Timer With {.Interval = 50}
    ''' <summary>Dossier d'où lancer le fils, s'il n'est pas celui des tests : l'exe des tests y
    ''' est copié sous un nom sans « exe », ses assemblages restent lus dans le dossier des tests.</summary>
    Public DossierFils As String

    Public ReadOnly Property DansLeFils As Boolean
        Get
            Return Fils
        End Get
    End Property

    Public Function Main(args() As String) As Integer
        Fils = True
        AddHandler AppDomain.CurrentDomain.ProcessExit, AddressOf Sortie
        Dim m As MethodInfo = Assembly.GetEntryAssembly.GetType(args(0)).GetMethod(args(1))
        Fermeur.Start()
        Try
            m.Invoke(Activator.CreateInstance(m.DeclaringType), Nothing)
        Catch ex As TargetInvocationException
            Console.WriteLine(ex.InnerException.ToString)
            Return 1
        End Try
        Console.WriteLine("#OK")
        Return 0
    End Function

    ''' <summary>Dans le processus de test, joue chaque étape (par défaut le test appelant) dans un
    ''' processus fils et vérifie qu'elle a réussi ; renvoie False dans le fils, qui exécute alors
    ''' le test.</summary>
    Public Function Relance(ParamArray etapes() As String) As Boolean
        If Fils Then Return False
        Dim appelant As MethodBase = New StackFrame(1).GetMethod
        If etapes.Length = 0 Then etapes = {appelant.Name}
        Dim exe As String = New Uri(Assembly.GetExecutingAssembly.CodeBase).LocalPath
        Dim lance As String = exe
        If DossierFils IsNot Nothing Then
            lance = IO.Path.Combine(DossierFils, "Tests.bin")
            IO.File.Copy(exe, lance, True)
        End If
        For Each etape As String In etapes
            Dim psi As New ProcessStartInfo("mono", """" & lance & """ " & appelant.DeclaringType.FullName & " " & etape) With {
                .UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = IO.Path.GetDirectoryName(lance)}
            psi.EnvironmentVariables("MONO_PATH") = IO.Path.GetDirectoryName(exe)
            Using p As Process = Process.Start(psi)
                Dim lecture As Task(Of String) = p.StandardOutput.ReadToEndAsync
                If Not p.WaitForExit(120000) Then p.Kill()
                Dim sortie As String = lecture.Result
                Assert.True(p.ExitCode = 0 And sortie.EndsWith("#OK" & Environment.NewLine), etape & " : " & Left(sortie, 2000))
            End Using
        Next
        Return True
    End Function

    ''' <summary>L'action doit finir le programme par End ; verif, s'il est donné, contrôle alors ce
    ''' que le programme a fait avant.</summary>
    Public Sub AttendFin(action As Action, Optional verif As Action = Nothing)
        VerifFin = verif
        FinAttendue = True
        action()
        FinAttendue = False
        Throw New Xunit.Sdk.XunitException("End attendu")
    End Sub

    Private Sub Sortie(sender As Object, e As EventArgs)
        ' Un clavier visuel resté ouvert garderait la sortie du fils, et le test attendrait.
        For Each p As Process In Process.GetProcessesByName("osk")
            p.Kill()
        Next
        If Not FinAttendue Then Return
        Try
            If VerifFin IsNot Nothing Then VerifFin()
            Console.WriteLine("#OK")
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try
    End Sub

    Private Sub Fermeur_Tick(sender As Object, e As EventArgs) Handles Fermeur.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If f.GetType.Name = "MessageBoxForm" Then
                If AuMessage IsNot Nothing Then AuMessage()
                Messages.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                f.DialogResult = If(Reponses.Count > 0, Reponses.Dequeue, DialogResult.OK)
            End If
        Next
    End Sub

    ''' <summary>Ecrit à côté de l'exe la clé du premier lancement de SetUpCpt (non installée : les
    ''' jeux sont en démonstration).</summary>
    Public Sub CleDeDemonstration()
        IO.File.Delete(IO.Path.Combine(Application.StartupPath, "CleCompteur.bin"))
        Dim setup As Type = Assembly.LoadFrom(IO.Path.Combine(Application.StartupPath, "SetUpCpt.exe")).GetType("SetUpCpt.Form1")
        Using f As Form = CType(Activator.CreateInstance(setup), Form)
            f.Show()
        End Using
    End Sub

    ''' <summary>Joue l'action pendant que ce fichier du dossier de l'exe est mis de côté.</summary>
    Public Sub SansFichier(fichier As String, action As Action)
        Dim chemin As String = IO.Path.Combine(Application.StartupPath, fichier)
        IO.File.Move(chemin, chemin & ".bak")
        Try
            action()
        Finally
            IO.File.Move(chemin & ".bak", chemin)
        End Try
    End Sub

    ''' <summary>Les appels reçus par le remplaçant de shutdown.exe (stubs/shutdown.log, à côté du
    ''' dossier Windows que /Windows désigne).</summary>
    Public Function Arrets() As String()
        Dim psi As New ProcessStartInfo("readlink", "-f /Windows") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Dim journal As String
        Using p As Process = Process.Start(psi)
            journal = IO.Path.Combine(IO.Path.GetDirectoryName(p.StandardOutput.ReadLine), "shutdown.log")
        End Using
        Return If(IO.File.Exists(journal), IO.File.ReadAllLines(journal), New String() {})
    End Function

    ''' <summary>Attend (5 s au plus) que la condition soit vraie.</summary>
    Public Function Attend(condition As Func(Of Boolean)) As Boolean
        For i As Integer = 1 To 50
            If condition() Then Return True
            Threading.Thread.Sleep(100)
        Next
        Return condition()
    End Function

    ''' <summary>Frappe au clavier ; « E » est Entrée, « X » Echap et « B » Retour arrière.</summary>
    Public Sub Tape(f As Form, touches As String)
        For Each c As Char In touches
            Appel(f, "OnKeyPress", New KeyPressEventArgs(If(c = "E"c, ChrW(13), If(c = "X"c, ChrW(27), If(c = "B"c, ChrW(8), c)))))
        Next
    End Sub

    Public Function Texte(c As Control, nom As String) As String
        Return Ctl(c, nom).Text
    End Function

    ''' <summary>Le contrôle de ce nom dans le conteneur, à toute profondeur.</summary>
    Public Function Ctl(conteneur As Control, nom As String) As Control
        Return conteneur.Controls.Find(nom, True)(0)
    End Function

    ''' <summary>Un clic de l'utilisateur sur le contrôle (l'événement Click).</summary>
    Public Sub Clic(c As Control)
        Appel(c, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Un bouton de souris enfoncé sur le contrôle (l'événement MouseDown).</summary>
    Public Sub Souris(c As Control, bouton As MouseButtons)
        Appel(c, "OnMouseDown", New MouseEventArgs(bouton, 1, 5, 5, 0))
    End Sub

    ''' <summary>n battements de la minuterie de la forme, comme si le temps passait.</summary>
    Public Sub Tic(f As Form, minuterie As String, Optional n As Integer = 1)
        For i As Integer = 1 To n
            Appel(f, minuterie & "_Tick", Nothing, EventArgs.Empty)
        Next
    End Sub

    Const Tout As BindingFlags = BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic

    ''' <summary>Appelle une méthode (privée) d'un objet, ou d'un module donné par son Type.</summary>
    Public Function Appel(o As Object, nom As String, ParamArray args() As Object) As Object
        Dim t As Type = If(TypeOf o Is Type, DirectCast(o, Type), o.GetType)
        Return t.GetMethod(nom, Tout).Invoke(If(TypeOf o Is Type, Nothing, o), args)
    End Function

    ''' <summary>Lit un champ (privé) d'un objet, ou d'un module donné par son Type.</summary>
    Public Function Champ(o As Object, nom As String) As Object
        Dim t As Type = If(TypeOf o Is Type, DirectCast(o, Type), o.GetType)
        Return t.GetField(nom, Tout).GetValue(If(TypeOf o Is Type, Nothing, o))
    End Function

    Public Sub Fixe(o As Object, nom As String, valeur As Object)
        Dim t As Type = If(TypeOf o Is Type, DirectCast(o, Type), o.GetType)
        t.GetField(nom, Tout).SetValue(If(TypeOf o Is Type, Nothing, o), valeur)
    End Sub
End Module
