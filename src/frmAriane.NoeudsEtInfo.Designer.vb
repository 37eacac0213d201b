Partial Class frmAriane
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtInfo As System.Windows.Forms.RichTextBox
    Friend WithEvents txtPin2 As System.Windows.Forms.TextBox
    Friend WithEvents webNav As System.Windows.Forms.WebBrowser
    Friend WithEvents SchaakeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DemoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SchaakeGrillesEtSolutionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BonnetsTurquesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents L4BToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents L5BToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CodageColonneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CodageRangToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NiRangNiColonneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents L8BToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents L21BToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents L13BToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents L13BToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents L8BToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents L7BToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AztecFanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BotonOrientalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BotonOriental19L11BToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BotonOriental11L9BToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Gaucho13L8B2PassesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Gaucho13L8B3PassesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ginfer11L9BToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HeadHunter11L8B2PassesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Gaucho13L8B2PassesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Samuel8L13BToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HerringboneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Herringbone17L6B2PassesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeverleyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Schaake17L10BToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BasketWeaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CharlesHamel13L9BToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FastHelix17L10BToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SlowHelix22L15BToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SchaakeN41ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

	Friend WithEvents txtMatrice As TextBox

    Friend WithEvents ctxMenuInfo As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents WebToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

#End Region

End Class
