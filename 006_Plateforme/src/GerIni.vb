Public Class GerIni
    ' Ecrit "Cle = Valeur" dans la section du fichier ini : remplace la valeur de la clé si elle
    ' existe, sinon ajoute la ligne en fin de section, sinon ajoute la section en fin de fichier.
    Public Sub SetCle(ByVal Fichier As String, ByVal Section As String, ByVal Cle As String, ByVal Valeur As String)
        Dim Lignes As New List(Of String)
        If IO.File.Exists(Fichier) Then Lignes.AddRange(IO.File.ReadAllLines(Fichier))
        Dim NouvLigne As String = Cle & " = " & Valeur
        Dim DansSection As Boolean = False
        Dim FinSection As Integer = -1
        For i As Integer = 0 To Lignes.Count - 1
            Dim ligne As String = Lignes(i).Trim
            If ligne.StartsWith("[") Then
                DansSection = UCase(ligne) = UCase("[" & Section & "]")
                If DansSection Then FinSection = i + 1
            ElseIf DansSection And Not ligne.StartsWith("#") And ligne.Contains("=") Then
                If UCase(ligne.Substring(0, ligne.IndexOf("=")).Trim) = UCase(Cle) Then
                    Lignes(i) = NouvLigne
                    IO.File.WriteAllLines(Fichier, Lignes)
                    Exit Sub
                End If
                FinSection = i + 1
            End If
        Next
        If FinSection < 0 Then
            Lignes.Add("[" & Section & "]")
            Lignes.Add(NouvLigne)
        Else
            Lignes.Insert(FinSection, NouvLigne)
        End If
        IO.File.WriteAllLines(Fichier, Lignes)
    End Sub
End Class
