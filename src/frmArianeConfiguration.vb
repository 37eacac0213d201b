''' <summary>Réglages gardés d'une session à l'autre : dossier de travail, noeud et tableau à pins
''' du démarrage. OK les enregistre (SerialSauve) pour le démarrage suivant.</summary>
Public Class frmArianeConfiguration

    Private Sub FrmArianeConfiguration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Les limites de la version d'évaluation valent aussi pour le noeud du démarrage.
        If ZTR(0).Poursuite Then numEcartement.Minimum = 1 : numEcartement.Maximum = 12
        If ZTR(0).Reponse = 0 Then numAnse.Minimum = 2 : numAnse.Maximum = 4
        txtRepertoire.Text = Configuration.RepertoireTravail
        Valeur(numEmpilement, Configuration.Empilement)
        Valeur(numEcartement, Configuration.Ecartement)
        Valeur(numAnse, Configuration.Anse)
        Valeur(numDecalage, Configuration.Decalage)
        Valeur(numPinHauteur, Configuration.PinHauteur)
        Valeur(numPinLargeur, Configuration.PinLargeur)
        chkPins.Checked = (Configuration.Pins <> 0)
    End Sub

    ''' <summary>Une valeur hors des bornes du contrôle est ramenée à la borne.</summary>
    Private Sub Valeur(ByVal Controle As NumericUpDown, ByVal Nombre As Integer)
        Controle.Value = Math.Min(Math.Max(Nombre, Controle.Minimum), Controle.Maximum)
    End Sub

    Private Sub BtnRepertoire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRepertoire.Click
        dlgRepertoire.SelectedPath = txtRepertoire.Text
        If dlgRepertoire.ShowDialog() = DialogResult.OK Then txtRepertoire.Text = dlgRepertoire.SelectedPath
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Configuration.RepertoireTravail = txtRepertoire.Text.Trim
        Configuration.Empilement = numEmpilement.Value
        Configuration.Ecartement = numEcartement.Value
        Configuration.Anse = numAnse.Value
        Configuration.Decalage = numDecalage.Value
        Configuration.PinHauteur = numPinHauteur.Value
        Configuration.PinLargeur = numPinLargeur.Value
        Configuration.Pins = IIf(chkPins.Checked, 1, 0)
        Dim Reglages As New ArianeDivers
        Reglages.SerialSauve()
        Close()
    End Sub

    Private Sub BtnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        Close()
    End Sub

End Class
