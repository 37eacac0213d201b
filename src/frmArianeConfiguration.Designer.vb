<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArianeConfiguration
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblRepertoire = New System.Windows.Forms.Label
        Me.txtRepertoire = New System.Windows.Forms.TextBox
        Me.btnRepertoire = New System.Windows.Forms.Button
        Me.lblEmpilement = New System.Windows.Forms.Label
        Me.numEmpilement = New System.Windows.Forms.NumericUpDown
        Me.lblEcartement = New System.Windows.Forms.Label
        Me.numEcartement = New System.Windows.Forms.NumericUpDown
        Me.lblAnse = New System.Windows.Forms.Label
        Me.numAnse = New System.Windows.Forms.NumericUpDown
        Me.lblDecalage = New System.Windows.Forms.Label
        Me.numDecalage = New System.Windows.Forms.NumericUpDown
        Me.lblPinHauteur = New System.Windows.Forms.Label
        Me.numPinHauteur = New System.Windows.Forms.NumericUpDown
        Me.lblPinLargeur = New System.Windows.Forms.Label
        Me.numPinLargeur = New System.Windows.Forms.NumericUpDown
        Me.chkPins = New System.Windows.Forms.CheckBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnAnnuler = New System.Windows.Forms.Button
        Me.dlgRepertoire = New System.Windows.Forms.FolderBrowserDialog
        '
        'Dossier de travail
        '
        Me.lblRepertoire.Location = New System.Drawing.Point(12, 15)
        Me.lblRepertoire.Size = New System.Drawing.Size(150, 20)
        Me.lblRepertoire.Text = "Dossier de travail"
        Me.txtRepertoire.Location = New System.Drawing.Point(170, 12)
        Me.txtRepertoire.Size = New System.Drawing.Size(220, 20)
        Me.btnRepertoire.Location = New System.Drawing.Point(396, 10)
        Me.btnRepertoire.Size = New System.Drawing.Size(30, 24)
        Me.btnRepertoire.Text = "..."
        '
        'Noeud par défaut
        '
        Me.lblEmpilement.Location = New System.Drawing.Point(12, 47)
        Me.lblEmpilement.Size = New System.Drawing.Size(150, 20)
        Me.lblEmpilement.Text = "Ganses (bights)"
        Me.numEmpilement.Location = New System.Drawing.Point(170, 44)
        Me.numEmpilement.Size = New System.Drawing.Size(80, 20)
        Me.numEmpilement.Minimum = 1
        Me.numEmpilement.Maximum = 10000
        Me.lblEcartement.Location = New System.Drawing.Point(12, 75)
        Me.lblEcartement.Size = New System.Drawing.Size(150, 20)
        Me.lblEcartement.Text = "Passes (leads)"
        Me.numEcartement.Location = New System.Drawing.Point(170, 72)
        Me.numEcartement.Size = New System.Drawing.Size(80, 20)
        Me.numEcartement.Minimum = -500
        Me.numEcartement.Maximum = 10000
        Me.lblAnse.Location = New System.Drawing.Point(12, 103)
        Me.lblAnse.Size = New System.Drawing.Size(150, 20)
        Me.lblAnse.Text = "Anse"
        Me.numAnse.Location = New System.Drawing.Point(170, 100)
        Me.numAnse.Size = New System.Drawing.Size(80, 20)
        Me.numAnse.Minimum = 1
        Me.numAnse.Maximum = 10000
        Me.lblDecalage.Location = New System.Drawing.Point(12, 131)
        Me.lblDecalage.Size = New System.Drawing.Size(150, 20)
        Me.lblDecalage.Text = "X"
        Me.numDecalage.Location = New System.Drawing.Point(170, 128)
        Me.numDecalage.Size = New System.Drawing.Size(80, 20)
        Me.numDecalage.Maximum = 10000
        '
        'Tableau à pins
        '
        Me.lblPinHauteur.Location = New System.Drawing.Point(12, 159)
        Me.lblPinHauteur.Size = New System.Drawing.Size(150, 20)
        Me.lblPinHauteur.Text = "Hauteur du tableau à pins"
        Me.numPinHauteur.Location = New System.Drawing.Point(170, 156)
        Me.numPinHauteur.Size = New System.Drawing.Size(80, 20)
        Me.numPinHauteur.Minimum = 1
        Me.numPinHauteur.Maximum = 1000
        Me.lblPinLargeur.Location = New System.Drawing.Point(12, 187)
        Me.lblPinLargeur.Size = New System.Drawing.Size(150, 20)
        Me.lblPinLargeur.Text = "Largeur du tableau à pins"
        Me.numPinLargeur.Location = New System.Drawing.Point(170, 184)
        Me.numPinLargeur.Size = New System.Drawing.Size(80, 20)
        Me.numPinLargeur.Minimum = 1
        Me.numPinLargeur.Maximum = 1000
        Me.chkPins.Location = New System.Drawing.Point(170, 212)
        Me.chkPins.Size = New System.Drawing.Size(200, 20)
        Me.chkPins.Text = "Pins affichées"
        '
        'Boutons
        '
        Me.btnOK.Location = New System.Drawing.Point(270, 245)
        Me.btnOK.Size = New System.Drawing.Size(75, 25)
        Me.btnOK.Text = "OK"
        Me.btnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnuler.Location = New System.Drawing.Point(351, 245)
        Me.btnAnnuler.Size = New System.Drawing.Size(75, 25)
        Me.btnAnnuler.Text = "Annuler"
        '
        'frmArianeConfiguration
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnAnnuler
        Me.ClientSize = New System.Drawing.Size(440, 282)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblRepertoire, Me.txtRepertoire, Me.btnRepertoire, Me.lblEmpilement, Me.numEmpilement, _
            Me.lblEcartement, Me.numEcartement, Me.lblAnse, Me.numAnse, Me.lblDecalage, Me.numDecalage, Me.lblPinHauteur, Me.numPinHauteur, _
            Me.lblPinLargeur, Me.numPinLargeur, Me.chkPins, Me.btnOK, Me.btnAnnuler})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuration"
    End Sub
    Friend WithEvents lblRepertoire As System.Windows.Forms.Label
    Friend WithEvents txtRepertoire As System.Windows.Forms.TextBox
    Friend WithEvents btnRepertoire As System.Windows.Forms.Button
    Friend WithEvents lblEmpilement As System.Windows.Forms.Label
    Friend WithEvents numEmpilement As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblEcartement As System.Windows.Forms.Label
    Friend WithEvents numEcartement As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAnse As System.Windows.Forms.Label
    Friend WithEvents numAnse As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDecalage As System.Windows.Forms.Label
    Friend WithEvents numDecalage As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPinHauteur As System.Windows.Forms.Label
    Friend WithEvents numPinHauteur As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPinLargeur As System.Windows.Forms.Label
    Friend WithEvents numPinLargeur As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkPins As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAnnuler As System.Windows.Forms.Button
    Friend WithEvents dlgRepertoire As System.Windows.Forms.FolderBrowserDialog
End Class
