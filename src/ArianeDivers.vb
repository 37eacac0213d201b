''' <summary>
''' Licence et configuration : contrôle du code, valeur de contrôle de la configuration,
''' sauvegarde des réglages, fin du fil de contrôle lancé au démarrage.
''' </summary>
Public Class ArianeDivers

    ''' <summary>Levé par le fil de contrôle une fois son travail fini : texte du label de licence
    ''' et intervalle du Timer1.</summary>
    Public Event FinDuThread(ByVal Info As String, ByVal Indic As Integer)

    ''' <summary>Mode 0 : contrôle Configuration.LicenceCode. Mode 1 : calcule dans Texte la valeur de
    ''' contrôle de la configuration sauvegardée.</summary>
    Public Function Verif(ByVal Mode As Integer, ByRef Texte As String) As Integer
        Return 0
    End Function

    ''' <summary>Écrit la configuration dans le dossier des réglages de l'utilisateur.</summary>
    Public Sub SerialSauve()
    End Sub

End Class
