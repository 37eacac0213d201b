<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArianeLicence
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArianeLicence))
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox
        Me.grpLicence = New System.Windows.Forms.GroupBox
        Me.imgPayPal = New System.Windows.Forms.PictureBox
        Me.lblCode = New System.Windows.Forms.Label
        Me.lblMail = New System.Windows.Forms.Label
        Me.txtCode = New System.Windows.Forms.TextBox
        Me.txtMail = New System.Windows.Forms.TextBox
        Me.lbl2 = New System.Windows.Forms.LinkLabel
        Me.lbl1 = New System.Windows.Forms.Label
        Me.lblPrenom = New System.Windows.Forms.Label
        Me.txtPrenom = New System.Windows.Forms.TextBox
        Me.txtNom = New System.Windows.Forms.TextBox
        Me.lblNom = New System.Windows.Forms.Label
        Me.Cancel = New System.Windows.Forms.Button
        Me.btnemail = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnFichier = New System.Windows.Forms.Button
        Me.ErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLicence.SuspendLayout()
        CType(Me.imgPayPal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LogoPictureBox
        '
        resources.ApplyResources(Me.LogoPictureBox, "LogoPictureBox")
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.TabStop = False
        '
        'grpLicence
        '
        Me.grpLicence.Controls.Add(Me.imgPayPal)
        Me.grpLicence.Controls.Add(Me.lblCode)
        Me.grpLicence.Controls.Add(Me.lblMail)
        Me.grpLicence.Controls.Add(Me.txtCode)
        Me.grpLicence.Controls.Add(Me.txtMail)
        Me.grpLicence.Controls.Add(Me.lbl2)
        Me.grpLicence.Controls.Add(Me.lbl1)
        Me.grpLicence.Controls.Add(Me.lblPrenom)
        Me.grpLicence.Controls.Add(Me.txtPrenom)
        Me.grpLicence.Controls.Add(Me.txtNom)
        Me.grpLicence.Controls.Add(Me.lblNom)
        resources.ApplyResources(Me.grpLicence, "grpLicence")
        Me.grpLicence.Name = "grpLicence"
        Me.grpLicence.TabStop = False
        Me.grpLicence.Tag = "Code"
        '
        'imgPayPal
        '
        Me.imgPayPal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgPayPal.Image = My.Resources.Resources.PayPal
        resources.ApplyResources(Me.imgPayPal, "imgPayPal")
        Me.imgPayPal.Name = "imgPayPal"
        Me.imgPayPal.TabStop = False
        '
        'lblCode
        '
        resources.ApplyResources(Me.lblCode, "lblCode")
        Me.lblCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblCode.Name = "lblCode"
        '
        'lblMail
        '
        resources.ApplyResources(Me.lblMail, "lblMail")
        Me.lblMail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMail.Name = "lblMail"
        '
        'txtCode
        '
        resources.ApplyResources(Me.txtCode, "txtCode")
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Tag = "8"
        '
        'txtMail
        '
        resources.ApplyResources(Me.txtMail, "txtMail")
        Me.txtMail.Name = "txtMail"
        Me.txtMail.Tag = "1"
        '
        'lbl2
        '
        resources.ApplyResources(Me.lbl2, "lbl2")
        Me.lbl2.LinkVisited = True
        Me.lbl2.Name = "lbl2"
        Me.lbl2.TabStop = True
        '
        'lbl1
        '
        resources.ApplyResources(Me.lbl1, "lbl1")
        Me.lbl1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl1.Name = "lbl1"
        '
        'lblPrenom
        '
        resources.ApplyResources(Me.lblPrenom, "lblPrenom")
        Me.lblPrenom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPrenom.Name = "lblPrenom"
        '
        'txtPrenom
        '
        resources.ApplyResources(Me.txtPrenom, "txtPrenom")
        Me.txtPrenom.Name = "txtPrenom"
        Me.txtPrenom.Tag = "4"
        '
        'txtNom
        '
        resources.ApplyResources(Me.txtNom, "txtNom")
        Me.txtNom.Name = "txtNom"
        Me.txtNom.Tag = "2"
        '
        'lblNom
        '
        resources.ApplyResources(Me.lblNom, "lblNom")
        Me.lblNom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblNom.Name = "lblNom"
        '
        'Cancel
        '
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.Cancel, "Cancel")
        Me.Cancel.Name = "Cancel"
        Me.Cancel.TabStop = False
        '
        'btnemail
        '
        resources.ApplyResources(Me.btnemail, "btnemail")
        Me.btnemail.Name = "btnemail"
        Me.btnemail.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnFichier)
        Me.GroupBox2.Controls.Add(Me.btnemail)
        Me.GroupBox2.Controls.Add(Me.Cancel)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'btnFichier
        '
        resources.ApplyResources(Me.btnFichier, "btnFichier")
        Me.btnFichier.Name = "btnFichier"
        Me.btnFichier.TabStop = False
        '
        'ErrorProvider
        '
        Me.ErrorProvider.ContainerControl = Me
        '
        'frmArianeLicence
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.grpLicence)
        Me.Controls.Add(Me.LogoPictureBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArianeLicence"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLicence.ResumeLayout(False)
        Me.grpLicence.PerformLayout()
        CType(Me.imgPayPal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents grpLicence As System.Windows.Forms.GroupBox
    Friend WithEvents txtNom As System.Windows.Forms.TextBox
    Friend WithEvents lblNom As System.Windows.Forms.Label
    Friend WithEvents btnemail As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblPrenom As System.Windows.Forms.Label
    Friend WithEvents txtPrenom As System.Windows.Forms.TextBox
    Friend WithEvents lbl2 As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents lblCode As System.Windows.Forms.Label
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents lblMail As System.Windows.Forms.Label
    Friend WithEvents txtMail As System.Windows.Forms.TextBox
    Friend WithEvents imgPayPal As System.Windows.Forms.PictureBox
    Friend WithEvents btnFichier As System.Windows.Forms.Button
End Class
