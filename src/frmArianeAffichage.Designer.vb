<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArianeAffichage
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
        Me.pcbImageNoeud = New System.Windows.Forms.PictureBox
        Me.txtInfo = New System.Windows.Forms.TextBox
        CType(Me.pcbImageNoeud, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pcbImageNoeud
        '
        Me.pcbImageNoeud.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pcbImageNoeud.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pcbImageNoeud.Location = New System.Drawing.Point(12, 12)
        Me.pcbImageNoeud.Name = "pcbImageNoeud"
        Me.pcbImageNoeud.Size = New System.Drawing.Size(360, 260)
        Me.pcbImageNoeud.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'txtInfo
        '
        Me.txtInfo.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInfo.Location = New System.Drawing.Point(12, 280)
        Me.txtInfo.Multiline = True
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.ReadOnly = True
        Me.txtInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInfo.TabStop = False
        Me.txtInfo.Size = New System.Drawing.Size(360, 110)
        '
        'frmArianeAffichage
        '
        Me.ClientSize = New System.Drawing.Size(384, 402)
        Me.Controls.Add(Me.pcbImageNoeud)
        Me.Controls.Add(Me.txtInfo)
        Me.Name = "frmArianeAffichage"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Information"
        CType(Me.pcbImageNoeud, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents pcbImageNoeud As System.Windows.Forms.PictureBox
    Friend WithEvents txtInfo As System.Windows.Forms.TextBox
End Class
