<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArianeSaisieInfoARI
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
        Me.pcbImageJpg = New System.Windows.Forms.PictureBox
        Me.lblTitre = New System.Windows.Forms.Label
        Me.txtTitre = New System.Windows.Forms.TextBox
        Me.lblAuteur = New System.Windows.Forms.Label
        Me.txtAuteur = New System.Windows.Forms.TextBox
        Me.lblDate = New System.Windows.Forms.Label
        Me.txtDate = New System.Windows.Forms.TextBox
        Me.lblCommentaire = New System.Windows.Forms.Label
        Me.txtCommentaire = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnAnnuler = New System.Windows.Forms.Button
        CType(Me.pcbImageJpg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pcbImageJpg
        '
        Me.pcbImageJpg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pcbImageJpg.Location = New System.Drawing.Point(330, 12)
        Me.pcbImageJpg.Name = "pcbImageJpg"
        Me.pcbImageJpg.Size = New System.Drawing.Size(240, 240)
        Me.pcbImageJpg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'lblTitre, txtTitre
        '
        Me.lblTitre.AutoSize = True
        Me.lblTitre.Location = New System.Drawing.Point(12, 15)
        Me.lblTitre.Text = "Titre"
        Me.txtTitre.Location = New System.Drawing.Point(90, 12)
        Me.txtTitre.Name = "txtTitre"
        Me.txtTitre.Size = New System.Drawing.Size(225, 20)
        '
        'lblAuteur, txtAuteur
        '
        Me.lblAuteur.AutoSize = True
        Me.lblAuteur.Location = New System.Drawing.Point(12, 45)
        Me.lblAuteur.Text = "Auteur"
        Me.txtAuteur.Location = New System.Drawing.Point(90, 42)
        Me.txtAuteur.Name = "txtAuteur"
        Me.txtAuteur.Size = New System.Drawing.Size(225, 20)
        '
        'lblDate, txtDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(12, 75)
        Me.lblDate.Text = "Date"
        Me.txtDate.Location = New System.Drawing.Point(90, 72)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(225, 20)
        '
        'lblCommentaire, txtCommentaire
        '
        Me.lblCommentaire.AutoSize = True
        Me.lblCommentaire.Location = New System.Drawing.Point(12, 105)
        Me.lblCommentaire.Text = "Commentaire"
        Me.txtCommentaire.Location = New System.Drawing.Point(12, 125)
        Me.txtCommentaire.Multiline = True
        Me.txtCommentaire.Name = "txtCommentaire"
        Me.txtCommentaire.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCommentaire.Size = New System.Drawing.Size(303, 127)
        '
        'btnOK, btnAnnuler
        '
        Me.btnOK.Location = New System.Drawing.Point(414, 265)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 25)
        Me.btnOK.Text = "OK"
        Me.btnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnuler.Location = New System.Drawing.Point(495, 265)
        Me.btnAnnuler.Name = "btnAnnuler"
        Me.btnAnnuler.Size = New System.Drawing.Size(75, 25)
        Me.btnAnnuler.Text = "Annuler"
        '
        'frmArianeSaisieInfoARI
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnAnnuler
        Me.ClientSize = New System.Drawing.Size(582, 302)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.pcbImageJpg, Me.lblTitre, Me.txtTitre, Me.lblAuteur, Me.txtAuteur, Me.lblDate, Me.txtDate, Me.lblCommentaire, Me.txtCommentaire, Me.btnOK, Me.btnAnnuler})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArianeSaisieInfoARI"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Information"
        CType(Me.pcbImageJpg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents pcbImageJpg As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents txtTitre As System.Windows.Forms.TextBox
    Friend WithEvents lblAuteur As System.Windows.Forms.Label
    Friend WithEvents txtAuteur As System.Windows.Forms.TextBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents txtDate As System.Windows.Forms.TextBox
    Friend WithEvents lblCommentaire As System.Windows.Forms.Label
    Friend WithEvents txtCommentaire As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAnnuler As System.Windows.Forms.Button
End Class
