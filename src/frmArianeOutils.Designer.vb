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
        Me.Text = "Calculateur"
    End Sub
    Friend WithEvents chkElargissement As System.Windows.Forms.CheckBox
    Friend WithEvents chkMW As System.Windows.Forms.CheckBox
    Friend WithEvents numMobius As System.Windows.Forms.NumericUpDown
    Friend WithEvents numEcart As System.Windows.Forms.NumericUpDown
End Class
