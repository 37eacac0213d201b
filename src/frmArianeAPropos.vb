''' <summary>Nom et version du programme.</summary>
Public Class frmArianeAPropos

    Private Sub FrmArianeAPropos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Labels and title are read from the assembly's product name and version at run time, so a
        ' new build updates them without changes here.
        lblProduit.Text = My.Application.Info.ProductName
        lblVersion.Text = "Version " & My.Application.Info.Version.ToString
        Text = "A propos d'" & My.Application.Info.ProductName
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Close()
    End Sub

End Class
