Module Ucc
    Public Function ExtrDrt(ByVal texte As String, ByVal n As Integer) As String
        '' renvoie les n caractères de droite du texte (le texte entier s'il est plus court)
        Return Right(texte, n)
    End Function
    Public Function ExtrNomFichier(ByVal mode As String, ByVal chemin As String) As String
        '' mode "FE" : nom du fichier avec son extension, "F" : sans son extension
        ''  le chemin peut être séparé par "\" (Windows) ou par "/"
        Dim nom As String = Mid(chemin, InStrRev(chemin.Replace("\", "/"), "/") + 1)
        If mode = "F" AndAlso InStrRev(nom, ".") > 0 Then
            nom = Left(nom, InStrRev(nom, ".") - 1)
        End If
        Return nom
    End Function
End Module
