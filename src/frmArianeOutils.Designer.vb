<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArianeOutils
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
        Me.chkElargissement = New System.Windows.Forms.CheckBox
        Me.chkMW = New System.Windows.Forms.CheckBox
        Me.numMobius = New System.Windows.Forms.NumericUpDown
        Me.numEcart = New System.Windows.Forms.NumericUpDown
        Me.numDiametre = New System.Windows.Forms.NumericUpDown
        Me.lblDiametre = New System.Windows.Forms.Label
        Me.lblEcart = New System.Windows.Forms.Label
        Me.lblMobius = New System.Windows.Forms.Label
        Me.txtCalcul = New System.Windows.Forms.TextBox
        CType(Me.numMobius, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numEcart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDiametre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDiametre
        '
        Me.lblDiametre.AutoSize = True
        Me.lblDiametre.ForeColor = System.Drawing.Color.Maroon
        Me.lblDiametre.Location = New System.Drawing.Point(10, 14)
        Me.lblDiametre.Text = "Diamètre du cylindre (mm)"
        '
        'numDiametre
        '
        Me.numDiametre.DecimalPlaces = 1
        Me.numDiametre.Location = New System.Drawing.Point(230, 10)
        Me.numDiametre.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numDiametre.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numDiametre.Size = New System.Drawing.Size(80, 22)
        Me.numDiametre.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'lblEcart
        '
        Me.lblEcart.AutoSize = True
        Me.lblEcart.ForeColor = System.Drawing.Color.Maroon
        Me.lblEcart.Location = New System.Drawing.Point(10, 42)
        Me.lblEcart.Text = "Écart : diamètre de la corde (mm)"
        '
        'numEcart
        '
        Me.numEcart.DecimalPlaces = 1
        Me.numEcart.Location = New System.Drawing.Point(230, 38)
        Me.numEcart.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.numEcart.Size = New System.Drawing.Size(80, 22)
        '
        'lblMobius
        '
        Me.lblMobius.AutoSize = True
        Me.lblMobius.ForeColor = System.Drawing.Color.Maroon
        Me.lblMobius.Location = New System.Drawing.Point(10, 70)
        Me.lblMobius.Text = "Möbius (demi-tours)"
        '
        'numMobius
        '
        Me.numMobius.Location = New System.Drawing.Point(230, 66)
        Me.numMobius.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.numMobius.Size = New System.Drawing.Size(80, 22)
        '
        'chkElargissement
        '
        Me.chkElargissement.AutoSize = True
        Me.chkElargissement.ForeColor = System.Drawing.Color.Maroon
        Me.chkElargissement.Location = New System.Drawing.Point(10, 96)
        Me.chkElargissement.Text = "Élargissement"
        '
        'chkMW
        '
        Me.chkMW.AutoSize = True
        Me.chkMW.Enabled = False
        Me.chkMW.ForeColor = System.Drawing.Color.Maroon
        Me.chkMW.Location = New System.Drawing.Point(150, 96)
        Me.chkMW.Text = "Matthew Walker (par brin)"
        '
        'txtCalcul
        '
        Me.txtCalcul.Location = New System.Drawing.Point(10, 124)
        Me.txtCalcul.Multiline = True
        Me.txtCalcul.ReadOnly = True
        Me.txtCalcul.Size = New System.Drawing.Size(300, 190)
        '
        'frmArianeOutils
        '
        Me.ClientSize = New System.Drawing.Size(320, 324)
        Me.Controls.Add(Me.lblDiametre)
        Me.Controls.Add(Me.numDiametre)
        Me.Controls.Add(Me.lblEcart)
        Me.Controls.Add(Me.numEcart)
        Me.Controls.Add(Me.lblMobius)
        Me.Controls.Add(Me.numMobius)
        Me.Controls.Add(Me.chkElargissement)
        Me.Controls.Add(Me.chkMW)
        Me.Controls.Add(Me.txtCalcul)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Location = New System.Drawing.Point(940, 300)
        Me.TopMost = True
        Me.Text = "Calculateur"
        CType(Me.numMobius, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numEcart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDiametre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents chkElargissement As System.Windows.Forms.CheckBox
    Friend WithEvents chkMW As System.Windows.Forms.CheckBox
    Friend WithEvents numMobius As System.Windows.Forms.NumericUpDown
    Friend WithEvents numEcart As System.Windows.Forms.NumericUpDown
    Friend WithEvents numDiametre As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDiametre As System.Windows.Forms.Label
    Friend WithEvents lblEcart As System.Windows.Forms.Label
    Friend WithEvents lblMobius As System.Windows.Forms.Label
    Friend WithEvents txtCalcul As System.Windows.Forms.TextBox
End Class
