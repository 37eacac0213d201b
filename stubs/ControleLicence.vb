' stand-in: no valid code exists here; it refuses every code.
' Remplaçant du contrôle du code de licence : aucun code valide n'existe ici, tout code est refusé,
' et Ariane tourne donc toujours en version d'évaluation.

''' <summary>Contrôle du code de licence (remplaçant : refuse tout code).</summary>
Public Module ControleLicence

    ''' <summary>Dit si le code de licence est valide : jamais ici.</summary>
    Public Function CodeLicenceValide(ByVal Code As String) As Boolean
        Return False
    End Function

End Module
