''' <summary>
''' Manages a 1024-byte key file and a pair of eight-character codes. CreeFichier fills the file
''' with random bytes, embeds CodeBase and CodeReponse at scattered offsets, writes an install
''' marker and ends with a decimal checksum. LectureFichier loads the file into the shared Stringcle
''' buffer, which VerifFichier, RecupCodes, Dejainst and VerifConforme then inspect. RecupRepParent
''' must run first so that PassBin names the right file.
''' </summary>
Module Secur
    Public Const PositEnr As Integer = 517
    Public Const PositCodi As Integer = 789
    Public Const PositCodr As Integer = 900
    Public Const PositAppli As Integer = 300
    Public Const LongFic As Integer = 1024
    Public Const LenCodes As Integer = 8
    Public Const sAlphaNum As String = "nAzB0yCxDwE1vFuG2tHsrJ3qK_pL4oMNbOc5PdQe6RfSgTh7UiVj8WkXYm9Z-a"
    Public Const sAlphaBis As String = "BOWRzGQc4Y-CKhreA9Fx5E32MDXgdTH6NfvquUoVikyJjw1a0Z8P_bmtnSLsp7BYe5g0yT"
    Public Const AlfaCode As String = "AAAAAAAA"
    Public Stringcle As Byte()
    ''' <summary>
    ''' Offsets added to PositCodi and PositCodr. The largest, 31, keeps both code areas below the
    ''' checksum tail that starts at LongFic - 6.
    ''' </summary>
    Public IndexCodeBase() As Integer = {0, 10, 11, 13, 16, 20, 25, 31}
    Public IndexCodeRepon() As Integer = {31, 25, 20, 16, 13, 11, 10, 0}
    Public CodeBase As String
    Public CodeReponse As String
    Public ForInstYN As Integer
    Private ReadOnly Cheminorg As String = Application.StartupPath
    Private PassBin As String = Cheminorg + "\CleCompteur.bin"

    Public Sub RecupRepParent()
        ' Sans clé à côté de l'exécutable, on prend celle du répertoire parent
        If Not System.IO.File.Exists(PassBin) Then PassBin = System.IO.Directory.GetParent(Cheminorg).FullName + "\CleCompteur.bin"
    End Sub

    ''' <summary>
    ''' Requires Stringcle to be loaded. It rebuilds both codes from the scattered bytes, and
    ''' CodeReponse reads its offsets in reverse order, matching the layout CreeFichier writes.
    ''' </summary>
    Public Sub RecupCodes()
        Dim i As Integer
        CodeBase = ""
        CodeReponse = ""

        ' Extraction du Paramétre
        For i = 0 To UBound(IndexCodeBase)
            CodeBase += Convert.ToChar(Stringcle(PositCodi + IndexCodeBase(i)))
        Next
        For i = 0 To UBound(IndexCodeRepon)
            CodeReponse += Convert.ToChar(Stringcle(PositCodr + IndexCodeRepon(i)))
        Next
    End Sub

    Public Function VerifConforme() As Boolean
        Dim sAlphaPos As Integer
        Dim j As Integer
        VerifConforme = False
        For j = 1 To LenCodes
            ' Each CodeBase character is located in sAlphaNum (1-based). That position is shifted
            ' forward by j, or backward when forward would pass the end, and the result indexes
            ' sAlphaBis. For example, a character at position 5 with j = 2 must match sAlphaBis
            ' position 7.
            sAlphaPos = InStr(sAlphaNum, Mid(CodeBase, j, 1))
            If Not sAlphaPos + j > Len(sAlphaNum) Then
                sAlphaPos += j
            Else
                sAlphaPos -= j
            End If
            If Mid(sAlphaBis, sAlphaPos, 1) <> Mid(CodeReponse, j, 1) Then Exit Function
        Next
        VerifConforme = True
    End Function
    Public Function LectureFichier() As Boolean
        LectureFichier = False
        Try
            'application de lecture du fichier
            If System.IO.File.Exists(PassBin) = True Then
                Dim infoReader As System.IO.FileInfo
                infoReader = New System.IO.FileInfo(PassBin)
                Dim sLongFic = infoReader.Length.ToString
                Stringcle = My.Computer.FileSystem.ReadAllBytes(PassBin)
                LectureFichier = True
            Else
                End
            End If
        Catch ex As Exception
            MessageBox.Show("Problème à l'accès au Fichier CleCompteur.bin", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            End
        End Try
        Return LectureFichier
    End Function
    Public Function Dejainst() As Integer
        Dejainst = 0
        ' The byte at PositEnr is itself an index from 0 to 253. The byte it points to, minus that
        ' index value, gives the install state: 1 or 2, otherwise 0.
        If Stringcle(Stringcle(PositEnr)) = Stringcle(PositEnr) + 1 Then
            Dejainst = 1
        ElseIf Stringcle(Stringcle(PositEnr)) = Stringcle(PositEnr) + 2 Then
            Dejainst = 2
        End If
    End Function
    Public Function VerifFichier() As Boolean
        Dim i As Integer
        Dim db As Long
        Dim sSomme As String               'retour de conversion pour comparaison
        Dim sCompar As String
        VerifFichier = False
        db = 0
        ' Sums bytes 0 to 1017. The last six bytes hold that sum as decimal digit characters, each
        ' stored minus 10. For example, sum 123456 is stored as 39,40,41,42,43,44 and rebuilt to
        ' "123456", and a leading "0" character is skipped.
        For i = 0 To 1024 - 1 - 6           'Numéro pour la verification de la somme
            db = db + Stringcle(i)
        Next
        sSomme = db                         'somme obtenue à comparer
        sCompar = ""
        For i = 0 To 5
            Dim cc As String = Convert.ToChar(Stringcle(LongFic - 6 + i) + 10)
            If i = 0 And cc <> "0" Or i > 0 Then
                sCompar += cc
            End If
        Next
        If sSomme = sCompar Then VerifFichier = True
    End Function

    ''' <summary>
    ''' Needs Stringcle already sized to LongFic bytes, with CodeBase, CodeReponse and ForInstYN
    ''' set. It overwrites the buffer in place before saving it.
    ''' </summary>
    Public Sub CreeFichier()
        Dim CodeCha As String = ""
        Dim j As Integer
        Dim SOM As Long

        Randomize()
        ' creation d'un tableau random (253 au plus : Stringcle(PositEnr) + ForInstYN tient dans un octet)
        For j = 0 To 1024 - 1 - 6
            Stringcle(j) = Rnd() * 253
        Next j

        ' initialisation des codes connnus
        For j = 0 To 7
            Stringcle(PositCodi + IndexCodeBase(j)) = Asc(Mid(CodeBase, j + 1, 1))
            Stringcle(PositCodr + IndexCodeRepon(j)) = Asc(Mid(CodeReponse, j + 1, 1))
        Next
        'INITIALISATION ENREGISTREMENT au Début
        Stringcle(Stringcle(PositEnr)) = Stringcle(PositEnr)
        Stringcle(Stringcle(PositEnr)) = Stringcle(PositEnr) + ForInstYN
        ' enregistrement de la somme totale
        SOM = 0
        For j = 0 To LongFic - 1 - 6           'Numéro à ajouter pour la verification de la somme
            SOM += Stringcle(j)
        Next
        CodeCha = SOM
        For j = 1 To Len(CodeCha)
            Stringcle(LongFic - 7 + j) = Asc(Mid(CodeCha, j, 1)) - 10    'Partie code de vérif
        Next
        ' creation du fichier
        My.Computer.FileSystem.WriteAllBytes(PassBin, Stringcle, False)
    End Sub
    Public Sub FnWrite(ByVal CodeBas As String)
        My.Computer.Registry.CurrentUser.CreateSubKey("Software\Compteur\MyKey")
        ' Stores the code under the current user's registry hive. FnRead returns Nothing when the
        ' value is absent.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Compteur\MyKey", "MonCode", CodeBas)

    End Sub
    Public Function FnRead(ByVal NomCle As String) As String

        Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Compteur\MyKey", NomCle, Nothing)
    End Function
    Public Sub GenereCode()
        Dim a As Integer
        Dim b As Integer
        CodeBase = ""
        CodeReponse = ""
        Randomize()
        For a = 0 To LenCodes - 1
            ' Rnd is in [0,1), so b runs from 1 to Len(sAlphaNum). The response character is taken
            ' a places further along sAlphaBis.
            b = Int(Len(sAlphaNum) * Rnd()) + 1
            CodeBase += Mid(sAlphaNum, b, 1)
            CodeReponse += Mid(sAlphaBis, b + a, 1)
        Next
    End Sub

End Module
