Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Licence et configuration : contrôle du code, valeur de contrôle de la configuration,
''' sauvegarde des réglages, fin du fil de contrôle lancé au démarrage.
''' </summary>
Public Class ArianeDivers

    ''' <summary>Levé par le fil de contrôle une fois son travail fini : texte du label de licence
    ''' et intervalle du Timer1.</summary>
    Public Event FinDuThread(ByVal Info As String, ByVal Indic As Integer)

    ''' <summary>Version du programme qui a écrit le fichier des réglages ("" sans fichier).</summary>
    Public Shared VersionFichier As String = ""

    ''' <summary>Le fichier des réglages, dans le dossier Ariane des réglages de l'utilisateur.</summary>
    Public Shared Function FichierConfiguration() As String
        Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Ariane", "Ariane.cfg")
    End Function

    ''' <summary>Mode 0 : contrôle Configuration.LicenceCode. Mode 1 : calcule dans Texte la valeur de
    ''' contrôle de la configuration sauvegardée.</summary>
    Public Function Verif(ByVal Mode As Integer, ByRef Texte As String) As Integer
        If Mode = 0 Then
            ' Le contrôle du code lui-même : stubs/ControleLicence.vb.
            Return IIf(CodeLicenceValide(Configuration.LicenceCode), 1, 0)
        End If
        ' Mode 1 : empreinte des champs de la licence tels qu'ils sont enregistrés, pour que les
        ' autres réglages puissent changer sans toucher à Ctrl.
        Dim Sauvee As Reglage = SerialCharge()
        Dim Octets As Byte() = Encoding.UTF8.GetBytes(String.Join(vbLf, Sauvee.LicenceNom, Sauvee.LicencePrenom, Sauvee.LicenceEmail, Sauvee.LicenceCode))
        Using Empreinte As SHA256 = SHA256.Create()
            Texte = BitConverter.ToString(Empreinte.ComputeHash(Octets)).Replace("-", "")
        End Using
        Return 0
    End Function

    ''' <summary>1 si le code est valide et la configuration celle que Ctrl a contrôlée, sinon 0
    ''' (version d'évaluation).</summary>
    Public Function EtatLicence() As Integer
        Dim Texte As String = ""
        Verif(1, Texte)
        If Texte <> Configuration.Ctrl Then Return 0
        Return Verif(0, Texte)
    End Function

    ''' <summary>Travail du fil lancé par frmAriane.DemarrageThreadAriane : état de la licence
    ''' (Reponse, Poursuite), puis FinDuThread avec le texte du label et l'intervalle du Timer1.</summary>
    Public Sub ControleEnFond()
        ZTR(0).Reponse = EtatLicence()
        ZTR(0).Poursuite = ZTR(0).Reponse Xor 1
        If ZTR(0).Reponse = 1 Then
            ' 1000 masque aussi les noeuds de démonstration (frmAriane.AfficheLabel).
            RaiseEvent FinDuThread("Version enregistrée : " & Configuration.LicencePrenom & " " & Configuration.LicenceNom, 1000)
        Else
            RaiseEvent FinDuThread("Version d'évaluation", 6000)
        End If
    End Sub

    ''' <summary>Écrit la configuration dans le dossier des réglages de l'utilisateur.</summary>
    Public Sub SerialSauve()
        Dim Fichier As String = FichierConfiguration()
        Directory.CreateDirectory(Path.GetDirectoryName(Fichier))
        Dim Lignes As New List(Of String) From {"Version=" & My.Application.Info.Version.ToString}
        For Each Champ In GetType(Reglage).GetFields()
            Lignes.Add(Champ.Name & "=" & Convert.ToString(Champ.GetValue(Configuration)))
        Next
        File.WriteAllLines(Fichier, Lignes, New UTF8Encoding(False))
        VersionFichier = My.Application.Info.Version.ToString
    End Sub

    ''' <summary>Lit le fichier des réglages (lignes Clé=Valeur). Sans fichier, ou pour une ligne
    ''' illisible, les valeurs par défaut de Reglage restent.</summary>
    Public Shared Function SerialCharge() As Reglage
        Dim Lu As New Reglage
        Dim Fichier As String = FichierConfiguration()
        Dim Lignes As String() = {}
        Try
            If File.Exists(Fichier) Then Lignes = File.ReadAllLines(Fichier, Encoding.UTF8)
        Catch ex As Exception
        End Try
        For Each Ligne In Lignes
            Dim i As Integer = Ligne.IndexOf("="c)
            If i < 1 Then Continue For
            Dim Cle As String = Ligne.Substring(0, i)
            Dim Valeur As String = Ligne.Substring(i + 1)
            If Cle = "Version" Then VersionFichier = Valeur : Continue For
            Dim Champ = GetType(Reglage).GetField(Cle)
            If Champ Is Nothing Then Continue For
            Try
                Champ.SetValue(Lu, Convert.ChangeType(Valeur, Champ.FieldType))
            Catch ex As Exception
            End Try
        Next
        Return Lu
    End Function

End Class
