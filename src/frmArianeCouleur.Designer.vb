<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArianeCouleur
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
        Me.lblBleu = New System.Windows.Forms.Label
        Me.lblTexteBleu = New System.Windows.Forms.Label
        Me.lblRouge = New System.Windows.Forms.Label
        Me.lblTexteRouge = New System.Windows.Forms.Label
        Me.lblAide = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblBleu
        '
        Me.lblBleu.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblBleu.Location = New System.Drawing.Point(10, 12)
        Me.lblBleu.Size = New System.Drawing.Size(14, 14)
        '
        'lblTexteBleu
        '
        Me.lblTexteBleu.AutoSize = True
        Me.lblTexteBleu.Location = New System.Drawing.Point(32, 12)
        Me.lblTexteBleu.Text = "Bleu : la demi-passe qui monte vers la droite passe dessus"
        '
        'lblRouge
        '
        Me.lblRouge.BackColor = System.Drawing.Color.Red
        Me.lblRouge.Location = New System.Drawing.Point(10, 36)
        Me.lblRouge.Size = New System.Drawing.Size(14, 14)
        '
        'lblTexteRouge
        '
        Me.lblTexteRouge.AutoSize = True
        Me.lblTexteRouge.Location = New System.Drawing.Point(32, 36)
        Me.lblTexteRouge.Text = "Rouge : elle passe dessous"
        '
        'lblAide
        '
        Me.lblAide.ForeColor = System.Drawing.Color.Maroon
        Me.lblAide.Location = New System.Drawing.Point(10, 60)
        Me.lblAide.Size = New System.Drawing.Size(380, 48)
        Me.lblAide.Text = "Clic gauche sur un croisement : il s'inverse." & vbCrLf & _
            "Clic droit : copier sa colonne, son rang, sa demi-passe paire ou impaire, sa zone, puis coller sur un autre croisement."
        '
        'frmArianeCouleur
        '
        Me.ClientSize = New System.Drawing.Size(400, 116)
        Me.Controls.Add(Me.lblBleu)
        Me.Controls.Add(Me.lblTexteBleu)
        Me.Controls.Add(Me.lblRouge)
        Me.Controls.Add(Me.lblTexteRouge)
        Me.Controls.Add(Me.lblAide)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Location = New System.Drawing.Point(860, 840)
        Me.TopMost = True
        Me.Text = "Croisements"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lblBleu As System.Windows.Forms.Label
    Friend WithEvents lblTexteBleu As System.Windows.Forms.Label
    Friend WithEvents lblRouge As System.Windows.Forms.Label
    Friend WithEvents lblTexteRouge As System.Windows.Forms.Label
    Friend WithEvents lblAide As System.Windows.Forms.Label

End Class
