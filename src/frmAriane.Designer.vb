Partial Class frmAriane
    Inherits System.Windows.Forms.Form


    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAriane))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.SplitAriane = New System.Windows.Forms.SplitContainer
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.grpMode = New System.Windows.Forms.GroupBox
        Me.chkDessin = New System.Windows.Forms.CheckBox
        Me.chkTrou = New System.Windows.Forms.CheckBox
        Me.rad3 = New System.Windows.Forms.RadioButton
        Me.rad4 = New System.Windows.Forms.RadioButton
        Me.rad2 = New System.Windows.Forms.RadioButton
        Me.rad1 = New System.Windows.Forms.RadioButton
        Me.grpResultat = New System.Windows.Forms.GroupBox
        Me.txtAmpErreur = New System.Windows.Forms.TextBox
        Me.txtUnder = New System.Windows.Forms.TextBox
        Me.pcbLogo = New System.Windows.Forms.PictureBox
        Me.txtRatioLg = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtNbDe = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtDeDP1 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtBight = New System.Windows.Forms.TextBox
        Me.txtZoom = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtDimY = New System.Windows.Forms.TextBox
        Me.txtDimX = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtNbDP = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtStrand = New System.Windows.Forms.TextBox
        Me.txtCroise = New System.Windows.Forms.TextBox
        Me.txtFaces = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtOver = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtLead = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.grpCroisements = New System.Windows.Forms.GroupBox
        Me.btnChgtSens = New System.Windows.Forms.Button
        Me.btnToutBleu = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.numCroiseRang = New System.Windows.Forms.NumericUpDown
        Me.btnColoriageAuto = New System.Windows.Forms.Button
        Me.btnRaZ = New System.Windows.Forms.Button
        Me.numCroiseColonne = New System.Windows.Forms.NumericUpDown
        Me.Label14 = New System.Windows.Forms.Label
        Me.grpDonnees = New System.Windows.Forms.GroupBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label32 = New System.Windows.Forms.Label
        Me.numEmpilementHaut = New System.Windows.Forms.NumericUpDown
        Me.chkElargissement = New System.Windows.Forms.CheckBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.numAnseBas = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.numEmpilementBas = New System.Windows.Forms.NumericUpDown
        Me.numLargeur = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.numX = New System.Windows.Forms.NumericUpDown
        Me.radType3 = New System.Windows.Forms.RadioButton
        Me.radType2 = New System.Windows.Forms.RadioButton
        Me.radType1 = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnRazPosePins = New System.Windows.Forms.Button
        Me.chkPinTracage = New System.Windows.Forms.CheckBox
        Me.btnPinFin = New System.Windows.Forms.Button
        Me.btnPinSauve = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.numPinDecalage = New System.Windows.Forms.NumericUpDown
        Me.numPinEcartement = New System.Windows.Forms.NumericUpDown
        Me.numPinHauteur = New System.Windows.Forms.NumericUpDown
        Me.Label22 = New System.Windows.Forms.Label
        Me.numPinLargeur = New System.Windows.Forms.NumericUpDown
        Me.btnPinFinSS = New System.Windows.Forms.Button
        Me.btnPinOuvrir = New System.Windows.Forms.Button
        Me.grpCroise = New System.Windows.Forms.GroupBox
        Me.trackEpaisseur = New System.Windows.Forms.HScrollBar
        Me.trackCroise = New System.Windows.Forms.HScrollBar
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.grpGrille = New System.Windows.Forms.GroupBox
        Me.txtDeg = New System.Windows.Forms.TextBox
        Me.radGrille3 = New System.Windows.Forms.RadioButton
        Me.radGrille2 = New System.Windows.Forms.RadioButton
        Me.radGrille1 = New System.Windows.Forms.RadioButton
        Me.trackGrille = New System.Windows.Forms.HScrollBar
        Me.SplitSchaake = New System.Windows.Forms.SplitContainer
        Me.txtInfo = New System.Windows.Forms.RichTextBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.txtPin2 = New System.Windows.Forms.TextBox
        Me.txtDelta = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtNbU = New System.Windows.Forms.TextBox
        Me.txtNbO = New System.Windows.Forms.TextBox
        Me.txtDeltaP = New System.Windows.Forms.TextBox
        Me.txtPin1 = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtmLmB = New System.Windows.Forms.TextBox
        Me.txtLmB = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtC = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtEnlargLeadGauche = New System.Windows.Forms.TextBox
        Me.btnEnlargGauche = New System.Windows.Forms.Button
        Me.txtEnlargLeadDroite = New System.Windows.Forms.TextBox
        Me.btnEnlargDroite = New System.Windows.Forms.Button
        Me.txtEnlargRootLeadII = New System.Windows.Forms.TextBox
        Me.btnRacineTypeII = New System.Windows.Forms.Button
        Me.txtEnlargRootLeadI = New System.Windows.Forms.TextBox
        Me.btnRacineTypeI = New System.Windows.Forms.Button
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtEnlargBightGauche = New System.Windows.Forms.TextBox
        Me.txtEnlargBightDroite = New System.Windows.Forms.TextBox
        Me.txtEnlargRootBightII = New System.Windows.Forms.TextBox
        Me.txtEnlargRootBightI = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.lblEnlarg1 = New System.Windows.Forms.Label
        Me.MainLayoutPanel = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.lblLicenceSplash = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.pcbAriane = New System.Windows.Forms.PictureBox
        Me.ctxMenuRec = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OutilsToolStrip = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.ctxMenuGrille1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxMenuGrille2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxMenuGrille3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.EpaisseurTrait = New System.Windows.Forms.ToolStripMenuItem
        Me.EpaisseurCroisement = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.Police = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ctxMenuSaveCadre = New System.Windows.Forms.ToolStripMenuItem
        Me.CopierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.SauvegardeMatriceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.CouleurDuFondToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lstResultat = New System.Windows.Forms.ListView
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.vBarPcb = New System.Windows.Forms.VScrollBar
        Me.hBarPcb = New System.Windows.Forms.HScrollBar
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer
        Me.SplitInfo = New System.Windows.Forms.SplitContainer
        Me.webNav = New System.Windows.Forms.WebBrowser
        Me.txtMatrice = New System.Windows.Forms.TextBox
        Me.ctxMenuInfo = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.WebToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SauvegardeMatriceToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ChargementMatriceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Warning = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Outils = New System.Windows.Forms.ToolStrip
        Me.ToolStripPdf = New System.Windows.Forms.ToolStripButton
        Me.CopierToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripZoom = New System.Windows.Forms.ToolStripSplitButton
        Me.Normal = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.Item1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Item2 = New System.Windows.Forms.ToolStripMenuItem
        Me.Item3 = New System.Windows.Forms.ToolStripMenuItem
        Me.Item4 = New System.Windows.Forms.ToolStripMenuItem
        Me.Item5 = New System.Windows.Forms.ToolStripMenuItem
        Me.Item6 = New System.Windows.Forms.ToolStripMenuItem
        Me.Item7 = New System.Windows.Forms.ToolStripMenuItem
        Me.Item8 = New System.Windows.Forms.ToolStripMenuItem
        Me.Item9 = New System.Windows.Forms.ToolStripMenuItem
        Me.Item10 = New System.Windows.Forms.ToolStripMenuItem
        Me.Item11 = New System.Windows.Forms.ToolStripMenuItem
        Me.boutonInverseur = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.btnNormal = New System.Windows.Forms.ToolStripButton
        Me.btnPasAPas = New System.Windows.Forms.ToolStripButton
        Me.btnCroisement = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripQuadrillage = New System.Windows.Forms.ToolStripButton
        Me.ToolStripPins = New System.Windows.Forms.ToolStripButton
        Me.ToolStripCroise = New System.Windows.Forms.ToolStripButton
        Me.ToolStripInverse = New System.Windows.Forms.ToolStripButton
        Me.ToolStripCouleur = New System.Windows.Forms.ToolStripButton
        Me.ToolStripRotation = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLblDP = New System.Windows.Forms.ToolStripLabel
        Me.TooltxtDPEnCours = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.TooltxtPinDep = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.TooltxtPinArr = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripPostIt = New System.Windows.Forms.ToolStripButton
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator
        Me.lblFichierAri = New System.Windows.Forms.ToolStripLabel
        Me.mnuAriane = New System.Windows.Forms.MenuStrip
        Me.FichierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OuvrirToolMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.SauvegardeV3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AriTool = New System.Windows.Forms.ToolStripMenuItem
        Me.JpgTool = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.QuitterToolMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.OutilsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.CalculateurToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NoeudsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DemoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SchaakeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SchaakeGrillesEtSolutionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BonnetsTurquesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.L4BToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.L5BToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.L8BToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.L21BToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.L13BToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.L13BToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.L8BToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.L7BToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CodageColonneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HerringboneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Herringbone17L6B2PassesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BeverleyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Schaake17L10BToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CodageRangToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AztecFanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BotonOrientalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BotonOriental19L11BToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BotonOriental11L9BToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Gaucho13L8B2PassesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Gaucho13L8B3PassesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Ginfer11L9BToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HeadHunter11L8B2PassesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Gaucho13L8B2PassesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Samuel8L13BToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NiRangNiColonneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BasketWeaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CharlesHamel13L9BToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FastHelix17L10BToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SlowHelix22L15BToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SchaakeN41ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.L6BToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CodageBonnetTurcToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CodageColonneToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CodageRangToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CodageNiRangNiColonneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.Recouvrement72FacesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RecouvrementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
        Me.MöbiusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SimpleMöbiusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DoubleMöbius5L29B5Lm43BmToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MatthewWalkerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator
        Me.PareBattagePorteClésToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ManuelUtilisateurToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ManuelUtilisateurV2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ManuelUtilisateurV1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.InformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ManuelUtilisateurLicenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TutorielArianeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DemandeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AProposDArianeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lblLicence = New System.Windows.Forms.Label
        Me.numCroise = New System.Windows.Forms.NumericUpDown
        Me.ctxCroisement = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopierColonneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopierRangToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopierDPPaireToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopierDPImpaireToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopierZoneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.CollerColonneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Outils1 = New System.Windows.Forms.ToolStrip
        Me.OuvrirToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.EnregistrerToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ArianeOuvrir = New System.Windows.Forms.OpenFileDialog
        Me.ArianeSauve = New System.Windows.Forms.SaveFileDialog
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.WarningSauvAri = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ColorDialog = New System.Windows.Forms.ColorDialog
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.PommeauDeLevierDeVitesseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.grpTestFonction = New System.Windows.Forms.GroupBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitAriane.Panel1.SuspendLayout()
        Me.SplitAriane.Panel2.SuspendLayout()
        Me.SplitAriane.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.grpMode.SuspendLayout()
        Me.grpResultat.SuspendLayout()
        CType(Me.pcbLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCroisements.SuspendLayout()
        CType(Me.numCroiseRang, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCroiseColonne, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDonnees.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.numEmpilementHaut, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.numAnseBas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numEmpilementBas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLargeur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.numPinDecalage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPinEcartement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPinHauteur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPinLargeur, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCroise.SuspendLayout()
        Me.grpGrille.SuspendLayout()
        Me.SplitSchaake.Panel1.SuspendLayout()
        Me.SplitSchaake.Panel2.SuspendLayout()
        Me.SplitSchaake.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.MainLayoutPanel.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.pcbAriane, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxMenuRec.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.SplitInfo.Panel1.SuspendLayout()
        Me.SplitInfo.Panel2.SuspendLayout()
        Me.SplitInfo.SuspendLayout()
        Me.ctxMenuInfo.SuspendLayout()
        CType(Me.Warning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Outils.SuspendLayout()
        Me.mnuAriane.SuspendLayout()
        CType(Me.numCroise, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxCroisement.SuspendLayout()
        Me.Outils1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.WarningSauvAri, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTestFonction.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Panel1Collapsed = True
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitAriane)
        '
        'SplitAriane
        '
        Me.SplitAriane.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.SplitAriane, "SplitAriane")
        Me.SplitAriane.Name = "SplitAriane"
        '
        'SplitAriane.Panel1
        '
        Me.SplitAriane.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitAriane.Panel2
        '
        Me.SplitAriane.Panel2.Controls.Add(Me.SplitSchaake)
        Me.SplitAriane.Panel2.Controls.Add(Me.vBarPcb)
        Me.SplitAriane.Panel2.Controls.Add(Me.hBarPcb)
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.SplitContainer2, "SplitContainer2")
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.grpTestFonction)
        Me.SplitContainer2.Panel1.Controls.Add(Me.grpMode)
        Me.SplitContainer2.Panel1.Controls.Add(Me.grpResultat)
        Me.SplitContainer2.Panel1.Controls.Add(Me.grpCroisements)
        Me.SplitContainer2.Panel1.Controls.Add(Me.grpDonnees)
        Me.SplitContainer2.Panel1.Controls.Add(Me.GroupBox4)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.grpCroise)
        Me.SplitContainer2.Panel2.Controls.Add(Me.grpGrille)
        '
        'grpMode
        '
        Me.grpMode.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.grpMode.Controls.Add(Me.chkDessin)
        Me.grpMode.Controls.Add(Me.chkTrou)
        Me.grpMode.Controls.Add(Me.rad3)
        Me.grpMode.Controls.Add(Me.rad4)
        Me.grpMode.Controls.Add(Me.rad2)
        Me.grpMode.Controls.Add(Me.rad1)
        resources.ApplyResources(Me.grpMode, "grpMode")
        Me.grpMode.Name = "grpMode"
        Me.grpMode.TabStop = False
        '
        'chkDessin
        '
        resources.ApplyResources(Me.chkDessin, "chkDessin")
        Me.chkDessin.ForeColor = System.Drawing.Color.Maroon
        Me.chkDessin.Name = "chkDessin"
        Me.chkDessin.UseVisualStyleBackColor = True
        '
        'chkTrou
        '
        resources.ApplyResources(Me.chkTrou, "chkTrou")
        Me.chkTrou.ForeColor = System.Drawing.Color.Maroon
        Me.chkTrou.Name = "chkTrou"
        Me.chkTrou.UseVisualStyleBackColor = True
        '
        'rad3
        '
        resources.ApplyResources(Me.rad3, "rad3")
        Me.rad3.ForeColor = System.Drawing.Color.Maroon
        Me.rad3.Name = "rad3"
        Me.rad3.Tag = "2"
        Me.rad3.UseVisualStyleBackColor = True
        '
        'rad4
        '
        resources.ApplyResources(Me.rad4, "rad4")
        Me.rad4.ForeColor = System.Drawing.Color.Maroon
        Me.rad4.Name = "rad4"
        Me.rad4.Tag = "3"
        Me.rad4.UseVisualStyleBackColor = True
        '
        'rad2
        '
        resources.ApplyResources(Me.rad2, "rad2")
        Me.rad2.ForeColor = System.Drawing.Color.Maroon
        Me.rad2.Name = "rad2"
        Me.rad2.Tag = "1"
        Me.rad2.UseVisualStyleBackColor = True
        '
        'rad1
        '
        resources.ApplyResources(Me.rad1, "rad1")
        Me.rad1.Checked = True
        Me.rad1.ForeColor = System.Drawing.Color.Maroon
        Me.rad1.Name = "rad1"
        Me.rad1.TabStop = True
        Me.rad1.UseVisualStyleBackColor = True
        '
        'grpResultat
        '
        Me.grpResultat.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.grpResultat.Controls.Add(Me.txtAmpErreur)
        Me.grpResultat.Controls.Add(Me.txtUnder)
        Me.grpResultat.Controls.Add(Me.pcbLogo)
        Me.grpResultat.Controls.Add(Me.txtRatioLg)
        Me.grpResultat.Controls.Add(Me.Label35)
        Me.grpResultat.Controls.Add(Me.Label16)
        Me.grpResultat.Controls.Add(Me.txtNbDe)
        Me.grpResultat.Controls.Add(Me.Label15)
        Me.grpResultat.Controls.Add(Me.txtDeDP1)
        Me.grpResultat.Controls.Add(Me.Label26)
        Me.grpResultat.Controls.Add(Me.txtBight)
        Me.grpResultat.Controls.Add(Me.txtZoom)
        Me.grpResultat.Controls.Add(Me.Label20)
        Me.grpResultat.Controls.Add(Me.txtDimY)
        Me.grpResultat.Controls.Add(Me.txtDimX)
        Me.grpResultat.Controls.Add(Me.Label31)
        Me.grpResultat.Controls.Add(Me.Label27)
        Me.grpResultat.Controls.Add(Me.txtNbDP)
        Me.grpResultat.Controls.Add(Me.Label13)
        Me.grpResultat.Controls.Add(Me.txtStrand)
        Me.grpResultat.Controls.Add(Me.txtCroise)
        Me.grpResultat.Controls.Add(Me.txtFaces)
        Me.grpResultat.Controls.Add(Me.Label8)
        Me.grpResultat.Controls.Add(Me.Label17)
        Me.grpResultat.Controls.Add(Me.Label7)
        Me.grpResultat.Controls.Add(Me.Label6)
        Me.grpResultat.Controls.Add(Me.txtOver)
        Me.grpResultat.Controls.Add(Me.Label10)
        Me.grpResultat.Controls.Add(Me.Label9)
        Me.grpResultat.Controls.Add(Me.txtLead)
        Me.grpResultat.Controls.Add(Me.Label2)
        resources.ApplyResources(Me.grpResultat, "grpResultat")
        Me.grpResultat.Name = "grpResultat"
        Me.grpResultat.TabStop = False
        '
        'txtAmpErreur
        '
        resources.ApplyResources(Me.txtAmpErreur, "txtAmpErreur")
        Me.txtAmpErreur.Name = "txtAmpErreur"
        Me.txtAmpErreur.ReadOnly = True
        '
        'txtUnder
        '
        resources.ApplyResources(Me.txtUnder, "txtUnder")
        Me.txtUnder.Name = "txtUnder"
        Me.txtUnder.ReadOnly = True
        '
        'pcbLogo
        '
        resources.ApplyResources(Me.pcbLogo, "pcbLogo")
        Me.pcbLogo.Image = My.Resources.Resources.Ariane7
        Me.pcbLogo.Name = "pcbLogo"
        Me.pcbLogo.TabStop = False
        Me.ToolTip.SetToolTip(Me.pcbLogo, resources.GetString("pcbLogo.ToolTip"))
        '
        'txtRatioLg
        '
        resources.ApplyResources(Me.txtRatioLg, "txtRatioLg")
        Me.txtRatioLg.Name = "txtRatioLg"
        Me.txtRatioLg.ReadOnly = True
        Me.ToolTip.SetToolTip(Me.txtRatioLg, resources.GetString("txtRatioLg.ToolTip"))
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.ForeColor = System.Drawing.Color.Maroon
        Me.Label35.Name = "Label35"
        Me.ToolTip.SetToolTip(Me.Label35, resources.GetString("Label35.ToolTip"))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.Maroon
        Me.Label16.Name = "Label16"
        Me.ToolTip.SetToolTip(Me.Label16, resources.GetString("Label16.ToolTip"))
        '
        'txtNbDe
        '
        resources.ApplyResources(Me.txtNbDe, "txtNbDe")
        Me.txtNbDe.Name = "txtNbDe"
        Me.txtNbDe.ReadOnly = True
        Me.ToolTip.SetToolTip(Me.txtNbDe, resources.GetString("txtNbDe.ToolTip"))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.Maroon
        Me.Label15.Name = "Label15"
        Me.ToolTip.SetToolTip(Me.Label15, resources.GetString("Label15.ToolTip"))
        '
        'txtDeDP1
        '
        resources.ApplyResources(Me.txtDeDP1, "txtDeDP1")
        Me.txtDeDP1.Name = "txtDeDP1"
        Me.txtDeDP1.ReadOnly = True
        Me.ToolTip.SetToolTip(Me.txtDeDP1, resources.GetString("txtDeDP1.ToolTip"))
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.ForeColor = System.Drawing.Color.Maroon
        Me.Label26.Name = "Label26"
        '
        'txtBight
        '
        resources.ApplyResources(Me.txtBight, "txtBight")
        Me.txtBight.Name = "txtBight"
        Me.txtBight.ReadOnly = True
        '
        'txtZoom
        '
        resources.ApplyResources(Me.txtZoom, "txtZoom")
        Me.txtZoom.Name = "txtZoom"
        Me.txtZoom.ReadOnly = True
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.Maroon
        Me.Label20.Name = "Label20"
        '
        'txtDimY
        '
        resources.ApplyResources(Me.txtDimY, "txtDimY")
        Me.txtDimY.Name = "txtDimY"
        Me.txtDimY.ReadOnly = True
        '
        'txtDimX
        '
        resources.ApplyResources(Me.txtDimX, "txtDimX")
        Me.txtDimX.Name = "txtDimX"
        Me.txtDimX.ReadOnly = True
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.ForeColor = System.Drawing.Color.Maroon
        Me.Label31.Name = "Label31"
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.ForeColor = System.Drawing.Color.Maroon
        Me.Label27.Name = "Label27"
        '
        'txtNbDP
        '
        resources.ApplyResources(Me.txtNbDP, "txtNbDP")
        Me.txtNbDP.Name = "txtNbDP"
        Me.txtNbDP.ReadOnly = True
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.Maroon
        Me.Label13.Name = "Label13"
        '
        'txtStrand
        '
        resources.ApplyResources(Me.txtStrand, "txtStrand")
        Me.txtStrand.Name = "txtStrand"
        Me.txtStrand.ReadOnly = True
        '
        'txtCroise
        '
        resources.ApplyResources(Me.txtCroise, "txtCroise")
        Me.txtCroise.Name = "txtCroise"
        Me.txtCroise.ReadOnly = True
        '
        'txtFaces
        '
        resources.ApplyResources(Me.txtFaces, "txtFaces")
        Me.txtFaces.Name = "txtFaces"
        Me.txtFaces.ReadOnly = True
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Maroon
        Me.Label8.Name = "Label8"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.Maroon
        Me.Label17.Name = "Label17"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Maroon
        Me.Label7.Name = "Label7"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Maroon
        Me.Label6.Name = "Label6"
        '
        'txtOver
        '
        resources.ApplyResources(Me.txtOver, "txtOver")
        Me.txtOver.Name = "txtOver"
        Me.txtOver.ReadOnly = True
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.Maroon
        Me.Label10.Name = "Label10"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Maroon
        Me.Label9.Name = "Label9"
        '
        'txtLead
        '
        resources.ApplyResources(Me.txtLead, "txtLead")
        Me.txtLead.Name = "txtLead"
        Me.txtLead.ReadOnly = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Name = "Label2"
        '
        'grpCroisements
        '
        Me.grpCroisements.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.grpCroisements.Controls.Add(Me.btnChgtSens)
        Me.grpCroisements.Controls.Add(Me.btnToutBleu)
        Me.grpCroisements.Controls.Add(Me.Label11)
        Me.grpCroisements.Controls.Add(Me.numCroiseRang)
        Me.grpCroisements.Controls.Add(Me.btnColoriageAuto)
        Me.grpCroisements.Controls.Add(Me.btnRaZ)
        Me.grpCroisements.Controls.Add(Me.numCroiseColonne)
        Me.grpCroisements.Controls.Add(Me.Label14)
        resources.ApplyResources(Me.grpCroisements, "grpCroisements")
        Me.grpCroisements.Name = "grpCroisements"
        Me.grpCroisements.TabStop = False
        '
        'btnChgtSens
        '
        resources.ApplyResources(Me.btnChgtSens, "btnChgtSens")
        Me.btnChgtSens.Name = "btnChgtSens"
        Me.btnChgtSens.UseVisualStyleBackColor = True
        '
        'btnToutBleu
        '
        Me.btnToutBleu.Image = My.Resources.Resources.RecolorPictureHS
        resources.ApplyResources(Me.btnToutBleu, "btnToutBleu")
        Me.btnToutBleu.Name = "btnToutBleu"
        Me.ToolTip.SetToolTip(Me.btnToutBleu, resources.GetString("btnToutBleu.ToolTip"))
        Me.btnToutBleu.UseVisualStyleBackColor = True
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Maroon
        Me.Label11.Name = "Label11"
        '
        'numCroiseRang
        '
        resources.ApplyResources(Me.numCroiseRang, "numCroiseRang")
        Me.numCroiseRang.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.numCroiseRang.Name = "numCroiseRang"
        Me.numCroiseRang.Tag = "1"
        Me.numCroiseRang.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnColoriageAuto
        '
        Me.btnColoriageAuto.Image = My.Resources.Resources.DisplayInColorHS
        resources.ApplyResources(Me.btnColoriageAuto, "btnColoriageAuto")
        Me.btnColoriageAuto.Name = "btnColoriageAuto"
        Me.ToolTip.SetToolTip(Me.btnColoriageAuto, resources.GetString("btnColoriageAuto.ToolTip"))
        Me.btnColoriageAuto.UseVisualStyleBackColor = True
        '
        'btnRaZ
        '
        resources.ApplyResources(Me.btnRaZ, "btnRaZ")
        Me.btnRaZ.ForeColor = System.Drawing.Color.Maroon
        Me.btnRaZ.Image = My.Resources.Resources.DeleteHS
        Me.btnRaZ.Name = "btnRaZ"
        Me.ToolTip.SetToolTip(Me.btnRaZ, resources.GetString("btnRaZ.ToolTip"))
        Me.btnRaZ.UseVisualStyleBackColor = True
        '
        'numCroiseColonne
        '
        resources.ApplyResources(Me.numCroiseColonne, "numCroiseColonne")
        Me.numCroiseColonne.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.numCroiseColonne.Name = "numCroiseColonne"
        Me.numCroiseColonne.Tag = "0"
        Me.numCroiseColonne.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.Maroon
        Me.Label14.Name = "Label14"
        '
        'grpDonnees
        '
        Me.grpDonnees.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.grpDonnees.Controls.Add(Me.Panel2)
        Me.grpDonnees.Controls.Add(Me.chkElargissement)
        Me.grpDonnees.Controls.Add(Me.Panel4)
        Me.grpDonnees.Controls.Add(Me.radType3)
        Me.grpDonnees.Controls.Add(Me.radType2)
        Me.grpDonnees.Controls.Add(Me.radType1)
        resources.ApplyResources(Me.grpDonnees, "grpDonnees")
        Me.grpDonnees.Name = "grpDonnees"
        Me.grpDonnees.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.numEmpilementHaut)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.ForeColor = System.Drawing.Color.Maroon
        Me.Label32.Name = "Label32"
        '
        'numEmpilementHaut
        '
        resources.ApplyResources(Me.numEmpilementHaut, "numEmpilementHaut")
        Me.numEmpilementHaut.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numEmpilementHaut.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numEmpilementHaut.Name = "numEmpilementHaut"
        Me.numEmpilementHaut.Tag = "4"
        Me.numEmpilementHaut.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'chkElargissement
        '
        resources.ApplyResources(Me.chkElargissement, "chkElargissement")
        Me.chkElargissement.ForeColor = System.Drawing.Color.Maroon
        Me.chkElargissement.Name = "chkElargissement"
        Me.chkElargissement.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.numAnseBas)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.numEmpilementBas)
        Me.Panel4.Controls.Add(Me.numLargeur)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.numX)
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Name = "Label3"
        '
        'numAnseBas
        '
        resources.ApplyResources(Me.numAnseBas, "numAnseBas")
        Me.numAnseBas.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numAnseBas.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numAnseBas.Name = "numAnseBas"
        Me.numAnseBas.Tag = "3"
        Me.numAnseBas.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Name = "Label1"
        '
        'numEmpilementBas
        '
        resources.ApplyResources(Me.numEmpilementBas, "numEmpilementBas")
        Me.numEmpilementBas.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numEmpilementBas.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numEmpilementBas.Name = "numEmpilementBas"
        Me.numEmpilementBas.Tag = "4"
        Me.numEmpilementBas.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'numLargeur
        '
        resources.ApplyResources(Me.numLargeur, "numLargeur")
        Me.numLargeur.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numLargeur.Minimum = New Decimal(New Integer() {500, 0, 0, -2147483648})
        Me.numLargeur.Name = "numLargeur"
        Me.numLargeur.Tag = "1"
        Me.numLargeur.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Maroon
        Me.Label5.Name = "Label5"
        '
        'numX
        '
        Me.numX.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        resources.ApplyResources(Me.numX, "numX")
        Me.numX.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numX.Name = "numX"
        Me.numX.Tag = "2"
        '
        'radType3
        '
        resources.ApplyResources(Me.radType3, "radType3")
        Me.radType3.ForeColor = System.Drawing.Color.Maroon
        Me.radType3.Name = "radType3"
        Me.radType3.Tag = "3"
        Me.ToolTip.SetToolTip(Me.radType3, resources.GetString("radType3.ToolTip"))
        Me.radType3.UseVisualStyleBackColor = True
        '
        'radType2
        '
        resources.ApplyResources(Me.radType2, "radType2")
        Me.radType2.ForeColor = System.Drawing.Color.Maroon
        Me.radType2.Name = "radType2"
        Me.radType2.Tag = "2"
        Me.ToolTip.SetToolTip(Me.radType2, resources.GetString("radType2.ToolTip"))
        Me.radType2.UseVisualStyleBackColor = True
        '
        'radType1
        '
        resources.ApplyResources(Me.radType1, "radType1")
        Me.radType1.Checked = True
        Me.radType1.ForeColor = System.Drawing.Color.Maroon
        Me.radType1.Name = "radType1"
        Me.radType1.TabStop = True
        Me.radType1.Tag = "1"
        Me.ToolTip.SetToolTip(Me.radType1, resources.GetString("radType1.ToolTip"))
        Me.radType1.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.GroupBox4.Controls.Add(Me.btnRazPosePins)
        Me.GroupBox4.Controls.Add(Me.chkPinTracage)
        Me.GroupBox4.Controls.Add(Me.btnPinFin)
        Me.GroupBox4.Controls.Add(Me.btnPinSauve)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.numPinDecalage)
        Me.GroupBox4.Controls.Add(Me.numPinEcartement)
        Me.GroupBox4.Controls.Add(Me.numPinHauteur)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.numPinLargeur)
        Me.GroupBox4.Controls.Add(Me.btnPinFinSS)
        Me.GroupBox4.Controls.Add(Me.btnPinOuvrir)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'btnRazPosePins
        '
        Me.btnRazPosePins.Image = My.Resources.Resources.Gomme
        resources.ApplyResources(Me.btnRazPosePins, "btnRazPosePins")
        Me.btnRazPosePins.Name = "btnRazPosePins"
        Me.ToolTip.SetToolTip(Me.btnRazPosePins, resources.GetString("btnRazPosePins.ToolTip"))
        Me.btnRazPosePins.UseVisualStyleBackColor = True
        '
        'chkPinTracage
        '
        resources.ApplyResources(Me.chkPinTracage, "chkPinTracage")
        Me.chkPinTracage.ForeColor = System.Drawing.Color.Maroon
        Me.chkPinTracage.Name = "chkPinTracage"
        Me.chkPinTracage.UseVisualStyleBackColor = True
        '
        'btnPinFin
        '
        Me.btnPinFin.Image = My.Resources.Resources.saveHS
        resources.ApplyResources(Me.btnPinFin, "btnPinFin")
        Me.btnPinFin.Name = "btnPinFin"
        Me.btnPinFin.Tag = "1"
        Me.ToolTip.SetToolTip(Me.btnPinFin, resources.GetString("btnPinFin.ToolTip"))
        Me.btnPinFin.UseVisualStyleBackColor = True
        '
        'btnPinSauve
        '
        Me.btnPinSauve.Image = My.Resources.Resources.saveHS
        resources.ApplyResources(Me.btnPinSauve, "btnPinSauve")
        Me.btnPinSauve.Name = "btnPinSauve"
        Me.ToolTip.SetToolTip(Me.btnPinSauve, resources.GetString("btnPinSauve.ToolTip"))
        Me.btnPinSauve.UseVisualStyleBackColor = True
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.Maroon
        Me.Label18.Name = "Label18"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.Maroon
        Me.Label19.Name = "Label19"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.Color.Maroon
        Me.Label21.Name = "Label21"
        '
        'numPinDecalage
        '
        resources.ApplyResources(Me.numPinDecalage, "numPinDecalage")
        Me.numPinDecalage.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numPinDecalage.Name = "numPinDecalage"
        Me.numPinDecalage.Tag = "1"
        Me.numPinDecalage.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numPinEcartement
        '
        resources.ApplyResources(Me.numPinEcartement, "numPinEcartement")
        Me.numPinEcartement.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numPinEcartement.Name = "numPinEcartement"
        Me.numPinEcartement.Tag = "1"
        Me.numPinEcartement.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'numPinHauteur
        '
        resources.ApplyResources(Me.numPinHauteur, "numPinHauteur")
        Me.numPinHauteur.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numPinHauteur.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numPinHauteur.Name = "numPinHauteur"
        Me.numPinHauteur.Tag = "3"
        Me.numPinHauteur.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.ForeColor = System.Drawing.Color.Maroon
        Me.Label22.Name = "Label22"
        '
        'numPinLargeur
        '
        resources.ApplyResources(Me.numPinLargeur, "numPinLargeur")
        Me.numPinLargeur.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numPinLargeur.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numPinLargeur.Name = "numPinLargeur"
        Me.numPinLargeur.Tag = "4"
        Me.numPinLargeur.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'btnPinFinSS
        '
        resources.ApplyResources(Me.btnPinFinSS, "btnPinFinSS")
        Me.btnPinFinSS.Name = "btnPinFinSS"
        Me.btnPinFinSS.Tag = "2"
        Me.ToolTip.SetToolTip(Me.btnPinFinSS, resources.GetString("btnPinFinSS.ToolTip"))
        Me.btnPinFinSS.UseVisualStyleBackColor = True
        '
        'btnPinOuvrir
        '
        Me.btnPinOuvrir.Image = My.Resources.Resources.openHS
        resources.ApplyResources(Me.btnPinOuvrir, "btnPinOuvrir")
        Me.btnPinOuvrir.Name = "btnPinOuvrir"
        Me.ToolTip.SetToolTip(Me.btnPinOuvrir, resources.GetString("btnPinOuvrir.ToolTip"))
        Me.btnPinOuvrir.UseVisualStyleBackColor = True
        '
        'grpCroise
        '
        Me.grpCroise.Controls.Add(Me.trackEpaisseur)
        Me.grpCroise.Controls.Add(Me.trackCroise)
        Me.grpCroise.Controls.Add(Me.Label33)
        Me.grpCroise.Controls.Add(Me.Label34)
        resources.ApplyResources(Me.grpCroise, "grpCroise")
        Me.grpCroise.Name = "grpCroise"
        Me.grpCroise.TabStop = False
        '
        'trackEpaisseur
        '
        resources.ApplyResources(Me.trackEpaisseur, "trackEpaisseur")
        Me.trackEpaisseur.Maximum = 40
        Me.trackEpaisseur.Minimum = 2
        Me.trackEpaisseur.Name = "trackEpaisseur"
        Me.ToolTip.SetToolTip(Me.trackEpaisseur, resources.GetString("trackEpaisseur.ToolTip"))
        Me.trackEpaisseur.Value = 3
        '
        'trackCroise
        '
        resources.ApplyResources(Me.trackCroise, "trackCroise")
        Me.trackCroise.Maximum = 80
        Me.trackCroise.Minimum = 2
        Me.trackCroise.Name = "trackCroise"
        Me.ToolTip.SetToolTip(Me.trackCroise, resources.GetString("trackCroise.ToolTip"))
        Me.trackCroise.Value = 15
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.ForeColor = System.Drawing.Color.Maroon
        Me.Label33.Name = "Label33"
        Me.ToolTip.SetToolTip(Me.Label33, resources.GetString("Label33.ToolTip"))
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.ForeColor = System.Drawing.Color.Maroon
        Me.Label34.Name = "Label34"
        Me.ToolTip.SetToolTip(Me.Label34, resources.GetString("Label34.ToolTip"))
        '
        'grpGrille
        '
        Me.grpGrille.Controls.Add(Me.txtDeg)
        Me.grpGrille.Controls.Add(Me.radGrille3)
        Me.grpGrille.Controls.Add(Me.radGrille2)
        Me.grpGrille.Controls.Add(Me.radGrille1)
        Me.grpGrille.Controls.Add(Me.trackGrille)
        resources.ApplyResources(Me.grpGrille, "grpGrille")
        Me.grpGrille.Name = "grpGrille"
        Me.grpGrille.TabStop = False
        '
        'txtDeg
        '
        resources.ApplyResources(Me.txtDeg, "txtDeg")
        Me.txtDeg.Name = "txtDeg"
        Me.txtDeg.ReadOnly = True
        '
        'radGrille3
        '
        resources.ApplyResources(Me.radGrille3, "radGrille3")
        Me.radGrille3.ForeColor = System.Drawing.Color.Maroon
        Me.radGrille3.Name = "radGrille3"
        Me.radGrille3.Tag = "45"
        Me.radGrille3.UseVisualStyleBackColor = True
        '
        'radGrille2
        '
        resources.ApplyResources(Me.radGrille2, "radGrille2")
        Me.radGrille2.ForeColor = System.Drawing.Color.Maroon
        Me.radGrille2.Name = "radGrille2"
        Me.radGrille2.Tag = "60"
        Me.radGrille2.UseVisualStyleBackColor = True
        '
        'radGrille1
        '
        resources.ApplyResources(Me.radGrille1, "radGrille1")
        Me.radGrille1.ForeColor = System.Drawing.Color.Maroon
        Me.radGrille1.Name = "radGrille1"
        Me.radGrille1.Tag = "30"
        Me.radGrille1.UseVisualStyleBackColor = True
        '
        'trackGrille
        '
        resources.ApplyResources(Me.trackGrille, "trackGrille")
        Me.trackGrille.LargeChange = 1
        Me.trackGrille.Maximum = 87
        Me.trackGrille.Minimum = 3
        Me.trackGrille.Name = "trackGrille"
        Me.ToolTip.SetToolTip(Me.trackGrille, resources.GetString("trackGrille.ToolTip"))
        Me.trackGrille.Value = 87
        '
        'SplitSchaake
        '
        Me.SplitSchaake.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.SplitSchaake, "SplitSchaake")
        Me.SplitSchaake.Name = "SplitSchaake"
        '
        'SplitSchaake.Panel1
        '
        Me.SplitSchaake.Panel1.Controls.Add(Me.txtInfo)
        Me.SplitSchaake.Panel1.Controls.Add(Me.GroupBox7)
        Me.SplitSchaake.Panel1.Controls.Add(Me.GroupBox3)
        Me.SplitSchaake.Panel1Collapsed = True
        '
        'SplitSchaake.Panel2
        '
        Me.SplitSchaake.Panel2.Controls.Add(Me.MainLayoutPanel)
        Me.SplitSchaake.Panel2.Controls.Add(Me.pcbAriane)
        Me.SplitSchaake.Panel2.Controls.Add(Me.lstResultat)
        '
        'txtInfo
        '
        resources.ApplyResources(Me.txtInfo, "txtInfo")
        Me.txtInfo.Name = "txtInfo"
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.GroupBox7.Controls.Add(Me.txtPin2)
        Me.GroupBox7.Controls.Add(Me.txtDelta)
        Me.GroupBox7.Controls.Add(Me.Label36)
        Me.GroupBox7.Controls.Add(Me.txtNbU)
        Me.GroupBox7.Controls.Add(Me.txtNbO)
        Me.GroupBox7.Controls.Add(Me.txtDeltaP)
        Me.GroupBox7.Controls.Add(Me.txtPin1)
        Me.GroupBox7.Controls.Add(Me.Label41)
        Me.GroupBox7.Controls.Add(Me.Label42)
        Me.GroupBox7.Controls.Add(Me.Label43)
        Me.GroupBox7.Controls.Add(Me.Label44)
        Me.GroupBox7.Controls.Add(Me.txtmLmB)
        Me.GroupBox7.Controls.Add(Me.txtLmB)
        Me.GroupBox7.Controls.Add(Me.Label45)
        Me.GroupBox7.Controls.Add(Me.Label46)
        Me.GroupBox7.Controls.Add(Me.txtC)
        Me.GroupBox7.Controls.Add(Me.Label47)
        resources.ApplyResources(Me.GroupBox7, "GroupBox7")
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.TabStop = False
        '
        'txtPin2
        '
        resources.ApplyResources(Me.txtPin2, "txtPin2")
        Me.txtPin2.Name = "txtPin2"
        Me.txtPin2.ReadOnly = True
        '
        'txtDelta
        '
        resources.ApplyResources(Me.txtDelta, "txtDelta")
        Me.txtDelta.Name = "txtDelta"
        Me.txtDelta.ReadOnly = True
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.ForeColor = System.Drawing.Color.Maroon
        Me.Label36.Name = "Label36"
        '
        'txtNbU
        '
        resources.ApplyResources(Me.txtNbU, "txtNbU")
        Me.txtNbU.Name = "txtNbU"
        Me.txtNbU.ReadOnly = True
        '
        'txtNbO
        '
        resources.ApplyResources(Me.txtNbO, "txtNbO")
        Me.txtNbO.Name = "txtNbO"
        Me.txtNbO.ReadOnly = True
        '
        'txtDeltaP
        '
        resources.ApplyResources(Me.txtDeltaP, "txtDeltaP")
        Me.txtDeltaP.Name = "txtDeltaP"
        Me.txtDeltaP.ReadOnly = True
        '
        'txtPin1
        '
        resources.ApplyResources(Me.txtPin1, "txtPin1")
        Me.txtPin1.Name = "txtPin1"
        Me.txtPin1.ReadOnly = True
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.ForeColor = System.Drawing.Color.Maroon
        Me.Label41.Name = "Label41"
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.ForeColor = System.Drawing.Color.Maroon
        Me.Label42.Name = "Label42"
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.ForeColor = System.Drawing.Color.Maroon
        Me.Label43.Name = "Label43"
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.ForeColor = System.Drawing.Color.Maroon
        Me.Label44.Name = "Label44"
        '
        'txtmLmB
        '
        resources.ApplyResources(Me.txtmLmB, "txtmLmB")
        Me.txtmLmB.Name = "txtmLmB"
        Me.txtmLmB.ReadOnly = True
        '
        'txtLmB
        '
        resources.ApplyResources(Me.txtLmB, "txtLmB")
        Me.txtLmB.Name = "txtLmB"
        Me.txtLmB.ReadOnly = True
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.ForeColor = System.Drawing.Color.Maroon
        Me.Label45.Name = "Label45"
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.ForeColor = System.Drawing.Color.Maroon
        Me.Label46.Name = "Label46"
        '
        'txtC
        '
        resources.ApplyResources(Me.txtC, "txtC")
        Me.txtC.Name = "txtC"
        Me.txtC.ReadOnly = True
        '
        'Label47
        '
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.ForeColor = System.Drawing.Color.Maroon
        Me.Label47.Name = "Label47"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.txtEnlargLeadGauche)
        Me.GroupBox3.Controls.Add(Me.btnEnlargGauche)
        Me.GroupBox3.Controls.Add(Me.txtEnlargLeadDroite)
        Me.GroupBox3.Controls.Add(Me.btnEnlargDroite)
        Me.GroupBox3.Controls.Add(Me.txtEnlargRootLeadII)
        Me.GroupBox3.Controls.Add(Me.btnRacineTypeII)
        Me.GroupBox3.Controls.Add(Me.txtEnlargRootLeadI)
        Me.GroupBox3.Controls.Add(Me.btnRacineTypeI)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.txtEnlargBightGauche)
        Me.GroupBox3.Controls.Add(Me.txtEnlargBightDroite)
        Me.GroupBox3.Controls.Add(Me.txtEnlargRootBightII)
        Me.GroupBox3.Controls.Add(Me.txtEnlargRootBightI)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.lblEnlarg1)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.ForeColor = System.Drawing.Color.Maroon
        Me.Label28.Name = "Label28"
        '
        'txtEnlargLeadGauche
        '
        resources.ApplyResources(Me.txtEnlargLeadGauche, "txtEnlargLeadGauche")
        Me.txtEnlargLeadGauche.Name = "txtEnlargLeadGauche"
        Me.txtEnlargLeadGauche.ReadOnly = True
        '
        'btnEnlargGauche
        '
        resources.ApplyResources(Me.btnEnlargGauche, "btnEnlargGauche")
        Me.btnEnlargGauche.Name = "btnEnlargGauche"
        Me.btnEnlargGauche.Tag = "3"
        Me.btnEnlargGauche.UseVisualStyleBackColor = True
        '
        'txtEnlargLeadDroite
        '
        resources.ApplyResources(Me.txtEnlargLeadDroite, "txtEnlargLeadDroite")
        Me.txtEnlargLeadDroite.Name = "txtEnlargLeadDroite"
        Me.txtEnlargLeadDroite.ReadOnly = True
        '
        'btnEnlargDroite
        '
        resources.ApplyResources(Me.btnEnlargDroite, "btnEnlargDroite")
        Me.btnEnlargDroite.Name = "btnEnlargDroite"
        Me.btnEnlargDroite.Tag = "2"
        Me.btnEnlargDroite.UseVisualStyleBackColor = True
        '
        'txtEnlargRootLeadII
        '
        resources.ApplyResources(Me.txtEnlargRootLeadII, "txtEnlargRootLeadII")
        Me.txtEnlargRootLeadII.Name = "txtEnlargRootLeadII"
        Me.txtEnlargRootLeadII.ReadOnly = True
        '
        'btnRacineTypeII
        '
        resources.ApplyResources(Me.btnRacineTypeII, "btnRacineTypeII")
        Me.btnRacineTypeII.Name = "btnRacineTypeII"
        Me.btnRacineTypeII.Tag = "1"
        Me.btnRacineTypeII.UseVisualStyleBackColor = True
        '
        'txtEnlargRootLeadI
        '
        resources.ApplyResources(Me.txtEnlargRootLeadI, "txtEnlargRootLeadI")
        Me.txtEnlargRootLeadI.Name = "txtEnlargRootLeadI"
        Me.txtEnlargRootLeadI.ReadOnly = True
        '
        'btnRacineTypeI
        '
        resources.ApplyResources(Me.btnRacineTypeI, "btnRacineTypeI")
        Me.btnRacineTypeI.Name = "btnRacineTypeI"
        Me.btnRacineTypeI.Tag = "0"
        Me.btnRacineTypeI.UseVisualStyleBackColor = True
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.ForeColor = System.Drawing.Color.Maroon
        Me.Label29.Name = "Label29"
        '
        'txtEnlargBightGauche
        '
        resources.ApplyResources(Me.txtEnlargBightGauche, "txtEnlargBightGauche")
        Me.txtEnlargBightGauche.Name = "txtEnlargBightGauche"
        Me.txtEnlargBightGauche.ReadOnly = True
        '
        'txtEnlargBightDroite
        '
        resources.ApplyResources(Me.txtEnlargBightDroite, "txtEnlargBightDroite")
        Me.txtEnlargBightDroite.Name = "txtEnlargBightDroite"
        Me.txtEnlargBightDroite.ReadOnly = True
        '
        'txtEnlargRootBightII
        '
        resources.ApplyResources(Me.txtEnlargRootBightII, "txtEnlargRootBightII")
        Me.txtEnlargRootBightII.Name = "txtEnlargRootBightII"
        Me.txtEnlargRootBightII.ReadOnly = True
        '
        'txtEnlargRootBightI
        '
        resources.ApplyResources(Me.txtEnlargRootBightI, "txtEnlargRootBightI")
        Me.txtEnlargRootBightI.Name = "txtEnlargRootBightI"
        Me.txtEnlargRootBightI.ReadOnly = True
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.Maroon
        Me.Label12.Name = "Label12"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.Maroon
        Me.Label23.Name = "Label23"
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.ForeColor = System.Drawing.Color.Maroon
        Me.Label30.Name = "Label30"
        '
        'lblEnlarg1
        '
        resources.ApplyResources(Me.lblEnlarg1, "lblEnlarg1")
        Me.lblEnlarg1.ForeColor = System.Drawing.Color.Maroon
        Me.lblEnlarg1.Name = "lblEnlarg1"
        '
        'MainLayoutPanel
        '
        Me.MainLayoutPanel.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.MainLayoutPanel, "MainLayoutPanel")
        Me.MainLayoutPanel.Controls.Add(Me.TableLayoutPanel1, 1, 1)
        Me.MainLayoutPanel.Controls.Add(Me.Label25, 1, 0)
        Me.MainLayoutPanel.Name = "MainLayoutPanel"
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.MainLayoutPanel.SetColumnSpan(Me.TableLayoutPanel1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblLicenceSplash, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label24, 0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'lblLicenceSplash
        '
        resources.ApplyResources(Me.lblLicenceSplash, "lblLicenceSplash")
        Me.lblLicenceSplash.BackColor = System.Drawing.Color.Transparent
        Me.lblLicenceSplash.ForeColor = System.Drawing.Color.Red
        Me.lblLicenceSplash.Name = "lblLicenceSplash"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label24, 2)
        Me.Label24.ForeColor = System.Drawing.Color.Maroon
        Me.Label24.Name = "Label24"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.MainLayoutPanel.SetColumnSpan(Me.Label25, 2)
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label25.Name = "Label25"
        '
        'pcbAriane
        '
        Me.pcbAriane.BackColor = System.Drawing.SystemColors.ControlLightLight
        resources.ApplyResources(Me.pcbAriane, "pcbAriane")
        Me.pcbAriane.ContextMenuStrip = Me.ctxMenuRec
        Me.pcbAriane.Name = "pcbAriane"
        Me.pcbAriane.TabStop = False
        Me.WarningSauvAri.SetIconAlignment(Me.ctxMenuRec, CType(resources.GetObject("ctxMenuRec.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.Warning.SetIconAlignment(Me.ctxMenuRec, CType(resources.GetObject("ctxMenuRec.IconAlignment1"), System.Windows.Forms.ErrorIconAlignment))
        '
        'ctxMenuRec
        '
        Me.ctxMenuRec.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OutilsToolStrip, Me.ToolStripSeparator16, Me.ctxMenuGrille1, Me.ctxMenuGrille2, Me.ctxMenuGrille3, Me.ToolStripSeparator11, Me.EpaisseurTrait, Me.EpaisseurCroisement, Me.ToolStripSeparator4, Me.Police, Me.ToolStripSeparator9, Me.ctxMenuSaveCadre, Me.CopierToolStripMenuItem, Me.ToolStripSeparator17, Me.SauvegardeMatriceToolStripMenuItem, Me.ToolStripSeparator2, Me.CouleurDuFondToolStripMenuItem})
        Me.ctxMenuRec.Name = "ContextMenu"
        resources.ApplyResources(Me.ctxMenuRec, "ctxMenuRec")
        '
        'OutilsToolStrip
        '
        Me.OutilsToolStrip.Name = "OutilsToolStrip"
        resources.ApplyResources(Me.OutilsToolStrip, "OutilsToolStrip")
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        resources.ApplyResources(Me.ToolStripSeparator16, "ToolStripSeparator16")
        '
        'ctxMenuGrille1
        '
        Me.ctxMenuGrille1.Name = "ctxMenuGrille1"
        resources.ApplyResources(Me.ctxMenuGrille1, "ctxMenuGrille1")
        Me.ctxMenuGrille1.Tag = "30"
        '
        'ctxMenuGrille2
        '
        Me.ctxMenuGrille2.Name = "ctxMenuGrille2"
        resources.ApplyResources(Me.ctxMenuGrille2, "ctxMenuGrille2")
        Me.ctxMenuGrille2.Tag = "60"
        '
        'ctxMenuGrille3
        '
        Me.ctxMenuGrille3.Name = "ctxMenuGrille3"
        resources.ApplyResources(Me.ctxMenuGrille3, "ctxMenuGrille3")
        Me.ctxMenuGrille3.Tag = "45"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        resources.ApplyResources(Me.ToolStripSeparator11, "ToolStripSeparator11")
        '
        'EpaisseurTrait
        '
        Me.EpaisseurTrait.Name = "EpaisseurTrait"
        resources.ApplyResources(Me.EpaisseurTrait, "EpaisseurTrait")
        Me.EpaisseurTrait.Tag = "1"
        '
        'EpaisseurCroisement
        '
        Me.EpaisseurCroisement.Name = "EpaisseurCroisement"
        resources.ApplyResources(Me.EpaisseurCroisement, "EpaisseurCroisement")
        Me.EpaisseurCroisement.Tag = "2"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'Police
        '
        Me.Police.Name = "Police"
        resources.ApplyResources(Me.Police, "Police")
        Me.Police.Tag = "7"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'ctxMenuSaveCadre
        '
        Me.ctxMenuSaveCadre.Name = "ctxMenuSaveCadre"
        resources.ApplyResources(Me.ctxMenuSaveCadre, "ctxMenuSaveCadre")
        '
        'CopierToolStripMenuItem
        '
        Me.CopierToolStripMenuItem.Name = "CopierToolStripMenuItem"
        resources.ApplyResources(Me.CopierToolStripMenuItem, "CopierToolStripMenuItem")
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        resources.ApplyResources(Me.ToolStripSeparator17, "ToolStripSeparator17")
        '
        'SauvegardeMatriceToolStripMenuItem
        '
        Me.SauvegardeMatriceToolStripMenuItem.Name = "SauvegardeMatriceToolStripMenuItem"
        resources.ApplyResources(Me.SauvegardeMatriceToolStripMenuItem, "SauvegardeMatriceToolStripMenuItem")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'CouleurDuFondToolStripMenuItem
        '
        Me.CouleurDuFondToolStripMenuItem.Name = "CouleurDuFondToolStripMenuItem"
        resources.ApplyResources(Me.CouleurDuFondToolStripMenuItem, "CouleurDuFondToolStripMenuItem")
        '
        'lstResultat
        '
        Me.lstResultat.BackColor = System.Drawing.SystemColors.Window
        Me.lstResultat.CheckBoxes = True
        Me.lstResultat.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        resources.ApplyResources(Me.lstResultat, "lstResultat")
        Me.lstResultat.ForeColor = System.Drawing.Color.Maroon
        Me.lstResultat.FullRowSelect = True
        Me.lstResultat.GridLines = True
        Me.lstResultat.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Clickable
        Me.lstResultat.HideSelection = False
        Me.lstResultat.Name = "lstResultat"
        Me.lstResultat.ShowGroups = False
        Me.lstResultat.UseCompatibleStateImageBehavior = False
        Me.lstResultat.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        resources.ApplyResources(Me.ColumnHeader8, "ColumnHeader8")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'ColumnHeader3
        '
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'ColumnHeader4
        '
        resources.ApplyResources(Me.ColumnHeader4, "ColumnHeader4")
        '
        'ColumnHeader5
        '
        resources.ApplyResources(Me.ColumnHeader5, "ColumnHeader5")
        '
        'vBarPcb
        '
        resources.ApplyResources(Me.vBarPcb, "vBarPcb")
        Me.vBarPcb.Name = "vBarPcb"
        Me.vBarPcb.Value = 1
        '
        'hBarPcb
        '
        resources.ApplyResources(Me.hBarPcb, "hBarPcb")
        Me.hBarPcb.Name = "hBarPcb"
        '
        'SplitContainer3
        '
        resources.ApplyResources(Me.SplitContainer3, "SplitContainer3")
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Panel1Collapsed = True
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.SplitInfo)
        '
        'SplitInfo
        '
        Me.SplitInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitInfo.ContextMenuStrip = Me.ctxMenuRec
        resources.ApplyResources(Me.SplitInfo, "SplitInfo")
        Me.SplitInfo.Name = "SplitInfo"
        '
        'SplitInfo.Panel1
        '
        Me.SplitInfo.Panel1.Controls.Add(Me.webNav)
        '
        'SplitInfo.Panel2
        '
        Me.SplitInfo.Panel2.Controls.Add(Me.txtMatrice)
        '
        'webNav
        '
        resources.ApplyResources(Me.webNav, "webNav")
        Me.webNav.Name = "webNav"
        Me.webNav.Url = New System.Uri("", System.UriKind.Relative)
        '
        'txtMatrice
        '
        Me.txtMatrice.ContextMenuStrip = Me.ctxMenuInfo
        resources.ApplyResources(Me.txtMatrice, "txtMatrice")
        Me.txtMatrice.Name = "txtMatrice"
        '
        'ctxMenuInfo
        '
        Me.ctxMenuInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WebToolStripMenuItem, Me.SauvegardeMatriceToolStripMenuItem1, Me.ChargementMatriceToolStripMenuItem})
        Me.ctxMenuInfo.Name = "ctxMenuInfo"
        resources.ApplyResources(Me.ctxMenuInfo, "ctxMenuInfo")
        '
        'WebToolStripMenuItem
        '
        Me.WebToolStripMenuItem.Name = "WebToolStripMenuItem"
        resources.ApplyResources(Me.WebToolStripMenuItem, "WebToolStripMenuItem")
        '
        'SauvegardeMatriceToolStripMenuItem1
        '
        Me.SauvegardeMatriceToolStripMenuItem1.Name = "SauvegardeMatriceToolStripMenuItem1"
        resources.ApplyResources(Me.SauvegardeMatriceToolStripMenuItem1, "SauvegardeMatriceToolStripMenuItem1")
        '
        'ChargementMatriceToolStripMenuItem
        '
        Me.ChargementMatriceToolStripMenuItem.Name = "ChargementMatriceToolStripMenuItem"
        resources.ApplyResources(Me.ChargementMatriceToolStripMenuItem, "ChargementMatriceToolStripMenuItem")
        '
        'Warning
        '
        Me.Warning.BlinkRate = 100
        Me.Warning.ContainerControl = Me
        '
        'Outils
        '
        resources.ApplyResources(Me.Outils, "Outils")
        Me.Warning.SetIconAlignment(Me.Outils, CType(resources.GetObject("Outils.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.WarningSauvAri.SetIconAlignment(Me.Outils, CType(resources.GetObject("Outils.IconAlignment1"), System.Windows.Forms.ErrorIconAlignment))
        Me.Outils.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripPdf, Me.CopierToolStripButton, Me.toolStripSeparator, Me.ToolStripZoom, Me.boutonInverseur, Me.ToolStripSeparator14, Me.btnNormal, Me.btnPasAPas, Me.btnCroisement, Me.ToolStripSeparator15, Me.ToolStripQuadrillage, Me.ToolStripPins, Me.ToolStripCroise, Me.ToolStripInverse, Me.ToolStripCouleur, Me.ToolStripRotation, Me.ToolStripSeparator6, Me.ToolStripLblDP, Me.TooltxtDPEnCours, Me.ToolStripSeparator7, Me.ToolStripLabel2, Me.TooltxtPinDep, Me.ToolStripLabel1, Me.TooltxtPinArr, Me.ToolStripSeparator8, Me.ToolStripButton1, Me.ToolStripPostIt, Me.ToolStripLabel3, Me.ToolStripSeparator21, Me.lblFichierAri})
        Me.Outils.Name = "Outils"
        '
        'ToolStripPdf
        '
        Me.ToolStripPdf.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripPdf.Image = My.Resources.Resources.Acrobat
        resources.ApplyResources(Me.ToolStripPdf, "ToolStripPdf")
        Me.ToolStripPdf.Name = "ToolStripPdf"
        '
        'CopierToolStripButton
        '
        Me.CopierToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.CopierToolStripButton, "CopierToolStripButton")
        Me.CopierToolStripButton.Name = "CopierToolStripButton"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        resources.ApplyResources(Me.toolStripSeparator, "toolStripSeparator")
        '
        'ToolStripZoom
        '
        Me.ToolStripZoom.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripZoom.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Normal, Me.ToolStripMenuItem2, Me.Item1, Me.Item2, Me.Item3, Me.Item4, Me.Item5, Me.Item6, Me.Item7, Me.Item8, Me.Item9, Me.Item10, Me.Item11})
        Me.ToolStripZoom.Image = My.Resources.Resources.Zoom
        resources.ApplyResources(Me.ToolStripZoom, "ToolStripZoom")
        Me.ToolStripZoom.Name = "ToolStripZoom"
        Me.ToolStripZoom.Tag = "1"
        '
        'Normal
        '
        Me.Normal.Name = "Normal"
        resources.ApplyResources(Me.Normal, "Normal")
        Me.Normal.Tag = "1"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        resources.ApplyResources(Me.ToolStripMenuItem2, "ToolStripMenuItem2")
        Me.ToolStripMenuItem2.Tag = "2"
        '
        'Item1
        '
        Me.Item1.Name = "Item1"
        resources.ApplyResources(Me.Item1, "Item1")
        Me.Item1.Tag = "3"
        '
        'Item2
        '
        Me.Item2.Name = "Item2"
        resources.ApplyResources(Me.Item2, "Item2")
        Me.Item2.Tag = "4"
        '
        'Item3
        '
        Me.Item3.Name = "Item3"
        resources.ApplyResources(Me.Item3, "Item3")
        Me.Item3.Tag = "5"
        '
        'Item4
        '
        Me.Item4.Name = "Item4"
        resources.ApplyResources(Me.Item4, "Item4")
        Me.Item4.Tag = "6"
        '
        'Item5
        '
        Me.Item5.Name = "Item5"
        resources.ApplyResources(Me.Item5, "Item5")
        Me.Item5.Tag = "7"
        '
        'Item6
        '
        Me.Item6.Name = "Item6"
        resources.ApplyResources(Me.Item6, "Item6")
        Me.Item6.Tag = "8"
        '
        'Item7
        '
        Me.Item7.Name = "Item7"
        resources.ApplyResources(Me.Item7, "Item7")
        Me.Item7.Tag = "9"
        '
        'Item8
        '
        Me.Item8.Name = "Item8"
        resources.ApplyResources(Me.Item8, "Item8")
        Me.Item8.Tag = "10"
        '
        'Item9
        '
        Me.Item9.Name = "Item9"
        resources.ApplyResources(Me.Item9, "Item9")
        Me.Item9.Tag = "11"
        '
        'Item10
        '
        Me.Item10.Name = "Item10"
        resources.ApplyResources(Me.Item10, "Item10")
        Me.Item10.Tag = "12"
        '
        'Item11
        '
        Me.Item11.Name = "Item11"
        resources.ApplyResources(Me.Item11, "Item11")
        Me.Item11.Tag = "13"
        '
        'boutonInverseur
        '
        Me.boutonInverseur.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.boutonInverseur.Image = My.Resources.Resources.Rond_Rouge
        resources.ApplyResources(Me.boutonInverseur, "boutonInverseur")
        Me.boutonInverseur.Name = "boutonInverseur"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        resources.ApplyResources(Me.ToolStripSeparator14, "ToolStripSeparator14")
        '
        'btnNormal
        '
        Me.btnNormal.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNormal.Image = My.Resources.Resources.Ariane4
        resources.ApplyResources(Me.btnNormal, "btnNormal")
        Me.btnNormal.Name = "btnNormal"
        Me.btnNormal.Tag = "0"
        '
        'btnPasAPas
        '
        Me.btnPasAPas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPasAPas.Image = My.Resources.Resources.Normal
        resources.ApplyResources(Me.btnPasAPas, "btnPasAPas")
        Me.btnPasAPas.Name = "btnPasAPas"
        Me.btnPasAPas.Tag = "1"
        '
        'btnCroisement
        '
        Me.btnCroisement.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnCroisement, "btnCroisement")
        Me.btnCroisement.Name = "btnCroisement"
        Me.btnCroisement.Tag = "3"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        resources.ApplyResources(Me.ToolStripSeparator15, "ToolStripSeparator15")
        '
        'ToolStripQuadrillage
        '
        Me.ToolStripQuadrillage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripQuadrillage.Image = My.Resources.Resources.Quadrillage
        resources.ApplyResources(Me.ToolStripQuadrillage, "ToolStripQuadrillage")
        Me.ToolStripQuadrillage.Name = "ToolStripQuadrillage"
        '
        'ToolStripPins
        '
        Me.ToolStripPins.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripPins.Image = My.Resources.Resources.Pins
        resources.ApplyResources(Me.ToolStripPins, "ToolStripPins")
        Me.ToolStripPins.Name = "ToolStripPins"
        '
        'ToolStripCroise
        '
        Me.ToolStripCroise.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripCroise.Image = My.Resources.Resources.NoeudFini
        resources.ApplyResources(Me.ToolStripCroise, "ToolStripCroise")
        Me.ToolStripCroise.Name = "ToolStripCroise"
        '
        'ToolStripInverse
        '
        Me.ToolStripInverse.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripInverse.Image = My.Resources.Resources.Inversion
        resources.ApplyResources(Me.ToolStripInverse, "ToolStripInverse")
        Me.ToolStripInverse.Name = "ToolStripInverse"
        '
        'ToolStripCouleur
        '
        Me.ToolStripCouleur.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripCouleur.Image = My.Resources.Resources.Couleur
        resources.ApplyResources(Me.ToolStripCouleur, "ToolStripCouleur")
        Me.ToolStripCouleur.Name = "ToolStripCouleur"
        '
        'ToolStripRotation
        '
        Me.ToolStripRotation.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripRotation.Image = My.Resources.Resources.Rotation2
        resources.ApplyResources(Me.ToolStripRotation, "ToolStripRotation")
        Me.ToolStripRotation.Name = "ToolStripRotation"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'ToolStripLblDP
        '
        resources.ApplyResources(Me.ToolStripLblDP, "ToolStripLblDP")
        Me.ToolStripLblDP.ForeColor = System.Drawing.Color.Maroon
        Me.ToolStripLblDP.Name = "ToolStripLblDP"
        '
        'TooltxtDPEnCours
        '
        resources.ApplyResources(Me.TooltxtDPEnCours, "TooltxtDPEnCours")
        Me.TooltxtDPEnCours.Name = "TooltxtDPEnCours"
        Me.TooltxtDPEnCours.ReadOnly = True
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'ToolStripLabel2
        '
        resources.ApplyResources(Me.ToolStripLabel2, "ToolStripLabel2")
        Me.ToolStripLabel2.ForeColor = System.Drawing.Color.Maroon
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        '
        'TooltxtPinDep
        '
        resources.ApplyResources(Me.TooltxtPinDep, "TooltxtPinDep")
        Me.TooltxtPinDep.Name = "TooltxtPinDep"
        Me.TooltxtPinDep.ReadOnly = True
        '
        'ToolStripLabel1
        '
        resources.ApplyResources(Me.ToolStripLabel1, "ToolStripLabel1")
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.Maroon
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        '
        'TooltxtPinArr
        '
        resources.ApplyResources(Me.TooltxtPinArr, "TooltxtPinArr")
        Me.TooltxtPinArr.Name = "TooltxtPinArr"
        Me.TooltxtPinArr.ReadOnly = True
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButton1, "ToolStripButton1")
        Me.ToolStripButton1.Name = "ToolStripButton1"
        '
        'ToolStripPostIt
        '
        Me.ToolStripPostIt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripPostIt.Image = My.Resources.Resources.Post_It
        resources.ApplyResources(Me.ToolStripPostIt, "ToolStripPostIt")
        Me.ToolStripPostIt.Name = "ToolStripPostIt"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        resources.ApplyResources(Me.ToolStripLabel3, "ToolStripLabel3")
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        resources.ApplyResources(Me.ToolStripSeparator21, "ToolStripSeparator21")
        '
        'lblFichierAri
        '
        resources.ApplyResources(Me.lblFichierAri, "lblFichierAri")
        Me.lblFichierAri.ForeColor = System.Drawing.Color.Red
        Me.lblFichierAri.Name = "lblFichierAri"
        '
        'mnuAriane
        '
        resources.ApplyResources(Me.mnuAriane, "mnuAriane")
        Me.mnuAriane.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.WarningSauvAri.SetIconAlignment(Me.mnuAriane, CType(resources.GetObject("mnuAriane.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.Warning.SetIconAlignment(Me.mnuAriane, CType(resources.GetObject("mnuAriane.IconAlignment1"), System.Windows.Forms.ErrorIconAlignment))
        Me.mnuAriane.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FichierToolStripMenuItem, Me.OutilsToolStripMenuItem, Me.NoeudsToolStripMenuItem, Me.AideToolStripMenuItem})
        Me.mnuAriane.Name = "mnuAriane"
        Me.mnuAriane.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        '
        'FichierToolStripMenuItem
        '
        Me.FichierToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OuvrirToolMenu, Me.ToolStripSeparator12, Me.SauvegardeV3ToolStripMenuItem, Me.ToolStripSeparator13, Me.QuitterToolMenu})
        Me.FichierToolStripMenuItem.Name = "FichierToolStripMenuItem"
        resources.ApplyResources(Me.FichierToolStripMenuItem, "FichierToolStripMenuItem")
        '
        'OuvrirToolMenu
        '
        Me.OuvrirToolMenu.Name = "OuvrirToolMenu"
        resources.ApplyResources(Me.OuvrirToolMenu, "OuvrirToolMenu")
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        resources.ApplyResources(Me.ToolStripSeparator12, "ToolStripSeparator12")
        '
        'SauvegardeV3ToolStripMenuItem
        '
        Me.SauvegardeV3ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AriTool, Me.JpgTool})
        Me.SauvegardeV3ToolStripMenuItem.Name = "SauvegardeV3ToolStripMenuItem"
        resources.ApplyResources(Me.SauvegardeV3ToolStripMenuItem, "SauvegardeV3ToolStripMenuItem")
        '
        'AriTool
        '
        Me.AriTool.Name = "AriTool"
        resources.ApplyResources(Me.AriTool, "AriTool")
        '
        'JpgTool
        '
        Me.JpgTool.Name = "JpgTool"
        resources.ApplyResources(Me.JpgTool, "JpgTool")
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        resources.ApplyResources(Me.ToolStripSeparator13, "ToolStripSeparator13")
        '
        'QuitterToolMenu
        '
        Me.QuitterToolMenu.Name = "QuitterToolMenu"
        resources.ApplyResources(Me.QuitterToolMenu, "QuitterToolMenu")
        '
        'OutilsToolStripMenuItem
        '
        Me.OutilsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfigurationToolStripMenuItem, Me.ToolStripSeparator10, Me.CalculateurToolStripMenuItem})
        Me.OutilsToolStripMenuItem.Name = "OutilsToolStripMenuItem"
        resources.ApplyResources(Me.OutilsToolStripMenuItem, "OutilsToolStripMenuItem")
        '
        'ConfigurationToolStripMenuItem
        '
        Me.ConfigurationToolStripMenuItem.Name = "ConfigurationToolStripMenuItem"
        resources.ApplyResources(Me.ConfigurationToolStripMenuItem, "ConfigurationToolStripMenuItem")
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        resources.ApplyResources(Me.ToolStripSeparator10, "ToolStripSeparator10")
        '
        'CalculateurToolStripMenuItem
        '
        Me.CalculateurToolStripMenuItem.Name = "CalculateurToolStripMenuItem"
        resources.ApplyResources(Me.CalculateurToolStripMenuItem, "CalculateurToolStripMenuItem")
        '
        'NoeudsToolStripMenuItem
        '
        Me.NoeudsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DemoToolStripMenuItem, Me.SchaakeToolStripMenuItem, Me.SchaakeGrillesEtSolutionsToolStripMenuItem, Me.BonnetsTurquesToolStripMenuItem, Me.CodageColonneToolStripMenuItem, Me.CodageRangToolStripMenuItem, Me.NiRangNiColonneToolStripMenuItem, Me.L6BToolStripMenuItem, Me.ToolStripSeparator18, Me.Recouvrement72FacesToolStripMenuItem, Me.RecouvrementToolStripMenuItem, Me.ToolStripSeparator19, Me.MöbiusToolStripMenuItem, Me.MatthewWalkerToolStripMenuItem, Me.ToolStripSeparator20, Me.PareBattagePorteClésToolStripMenuItem, Me.PommeauDeLevierDeVitesseToolStripMenuItem})
        Me.NoeudsToolStripMenuItem.Name = "NoeudsToolStripMenuItem"
        resources.ApplyResources(Me.NoeudsToolStripMenuItem, "NoeudsToolStripMenuItem")
        '
        'DemoToolStripMenuItem
        '
        resources.ApplyResources(Me.DemoToolStripMenuItem, "DemoToolStripMenuItem")
        Me.DemoToolStripMenuItem.Name = "DemoToolStripMenuItem"
        Me.DemoToolStripMenuItem.Tag = "0"
        '
        'SchaakeToolStripMenuItem
        '
        Me.SchaakeToolStripMenuItem.Name = "SchaakeToolStripMenuItem"
        resources.ApplyResources(Me.SchaakeToolStripMenuItem, "SchaakeToolStripMenuItem")
        Me.SchaakeToolStripMenuItem.Tag = "1"
        '
        'SchaakeGrillesEtSolutionsToolStripMenuItem
        '
        Me.SchaakeGrillesEtSolutionsToolStripMenuItem.Name = "SchaakeGrillesEtSolutionsToolStripMenuItem"
        resources.ApplyResources(Me.SchaakeGrillesEtSolutionsToolStripMenuItem, "SchaakeGrillesEtSolutionsToolStripMenuItem")
        Me.SchaakeGrillesEtSolutionsToolStripMenuItem.Tag = "2"
        '
        'BonnetsTurquesToolStripMenuItem
        '
        Me.BonnetsTurquesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.L4BToolStripMenuItem, Me.L5BToolStripMenuItem, Me.L8BToolStripMenuItem, Me.L21BToolStripMenuItem, Me.L13BToolStripMenuItem, Me.L13BToolStripMenuItem1, Me.L8BToolStripMenuItem1, Me.L7BToolStripMenuItem})
        Me.BonnetsTurquesToolStripMenuItem.Name = "BonnetsTurquesToolStripMenuItem"
        resources.ApplyResources(Me.BonnetsTurquesToolStripMenuItem, "BonnetsTurquesToolStripMenuItem")
        '
        'L4BToolStripMenuItem
        '
        Me.L4BToolStripMenuItem.Name = "L4BToolStripMenuItem"
        resources.ApplyResources(Me.L4BToolStripMenuItem, "L4BToolStripMenuItem")
        Me.L4BToolStripMenuItem.Tag = "0"
        '
        'L5BToolStripMenuItem
        '
        Me.L5BToolStripMenuItem.Name = "L5BToolStripMenuItem"
        resources.ApplyResources(Me.L5BToolStripMenuItem, "L5BToolStripMenuItem")
        Me.L5BToolStripMenuItem.Tag = "1"
        '
        'L8BToolStripMenuItem
        '
        Me.L8BToolStripMenuItem.Name = "L8BToolStripMenuItem"
        resources.ApplyResources(Me.L8BToolStripMenuItem, "L8BToolStripMenuItem")
        Me.L8BToolStripMenuItem.Tag = "2"
        '
        'L21BToolStripMenuItem
        '
        Me.L21BToolStripMenuItem.Name = "L21BToolStripMenuItem"
        resources.ApplyResources(Me.L21BToolStripMenuItem, "L21BToolStripMenuItem")
        Me.L21BToolStripMenuItem.Tag = "3"
        '
        'L13BToolStripMenuItem
        '
        Me.L13BToolStripMenuItem.Name = "L13BToolStripMenuItem"
        resources.ApplyResources(Me.L13BToolStripMenuItem, "L13BToolStripMenuItem")
        Me.L13BToolStripMenuItem.Tag = "4"
        '
        'L13BToolStripMenuItem1
        '
        Me.L13BToolStripMenuItem1.Name = "L13BToolStripMenuItem1"
        resources.ApplyResources(Me.L13BToolStripMenuItem1, "L13BToolStripMenuItem1")
        Me.L13BToolStripMenuItem1.Tag = "5"
        '
        'L8BToolStripMenuItem1
        '
        Me.L8BToolStripMenuItem1.Name = "L8BToolStripMenuItem1"
        resources.ApplyResources(Me.L8BToolStripMenuItem1, "L8BToolStripMenuItem1")
        Me.L8BToolStripMenuItem1.Tag = "6"
        '
        'L7BToolStripMenuItem
        '
        Me.L7BToolStripMenuItem.Name = "L7BToolStripMenuItem"
        resources.ApplyResources(Me.L7BToolStripMenuItem, "L7BToolStripMenuItem")
        Me.L7BToolStripMenuItem.Tag = "7"
        '
        'CodageColonneToolStripMenuItem
        '
        Me.CodageColonneToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HerringboneToolStripMenuItem, Me.Herringbone17L6B2PassesToolStripMenuItem, Me.BeverleyToolStripMenuItem, Me.Schaake17L10BToolStripMenuItem})
        Me.CodageColonneToolStripMenuItem.Name = "CodageColonneToolStripMenuItem"
        resources.ApplyResources(Me.CodageColonneToolStripMenuItem, "CodageColonneToolStripMenuItem")
        '
        'HerringboneToolStripMenuItem
        '
        Me.HerringboneToolStripMenuItem.Name = "HerringboneToolStripMenuItem"
        resources.ApplyResources(Me.HerringboneToolStripMenuItem, "HerringboneToolStripMenuItem")
        Me.HerringboneToolStripMenuItem.Tag = "10"
        '
        'Herringbone17L6B2PassesToolStripMenuItem
        '
        Me.Herringbone17L6B2PassesToolStripMenuItem.Name = "Herringbone17L6B2PassesToolStripMenuItem"
        resources.ApplyResources(Me.Herringbone17L6B2PassesToolStripMenuItem, "Herringbone17L6B2PassesToolStripMenuItem")
        Me.Herringbone17L6B2PassesToolStripMenuItem.Tag = "11"
        '
        'BeverleyToolStripMenuItem
        '
        Me.BeverleyToolStripMenuItem.Name = "BeverleyToolStripMenuItem"
        resources.ApplyResources(Me.BeverleyToolStripMenuItem, "BeverleyToolStripMenuItem")
        Me.BeverleyToolStripMenuItem.Tag = "12"
        '
        'Schaake17L10BToolStripMenuItem
        '
        Me.Schaake17L10BToolStripMenuItem.Name = "Schaake17L10BToolStripMenuItem"
        resources.ApplyResources(Me.Schaake17L10BToolStripMenuItem, "Schaake17L10BToolStripMenuItem")
        Me.Schaake17L10BToolStripMenuItem.Tag = "13"
        '
        'CodageRangToolStripMenuItem
        '
        Me.CodageRangToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AztecFanToolStripMenuItem, Me.BotonOrientalToolStripMenuItem, Me.BotonOriental19L11BToolStripMenuItem, Me.BotonOriental11L9BToolStripMenuItem, Me.Gaucho13L8B2PassesToolStripMenuItem, Me.Gaucho13L8B3PassesToolStripMenuItem, Me.Ginfer11L9BToolStripMenuItem, Me.HeadHunter11L8B2PassesToolStripMenuItem, Me.Gaucho13L8B2PassesToolStripMenuItem1, Me.Samuel8L13BToolStripMenuItem})
        Me.CodageRangToolStripMenuItem.Name = "CodageRangToolStripMenuItem"
        resources.ApplyResources(Me.CodageRangToolStripMenuItem, "CodageRangToolStripMenuItem")
        '
        'AztecFanToolStripMenuItem
        '
        Me.AztecFanToolStripMenuItem.Name = "AztecFanToolStripMenuItem"
        resources.ApplyResources(Me.AztecFanToolStripMenuItem, "AztecFanToolStripMenuItem")
        Me.AztecFanToolStripMenuItem.Tag = "0"
        '
        'BotonOrientalToolStripMenuItem
        '
        Me.BotonOrientalToolStripMenuItem.Name = "BotonOrientalToolStripMenuItem"
        resources.ApplyResources(Me.BotonOrientalToolStripMenuItem, "BotonOrientalToolStripMenuItem")
        Me.BotonOrientalToolStripMenuItem.Tag = "1"
        '
        'BotonOriental19L11BToolStripMenuItem
        '
        Me.BotonOriental19L11BToolStripMenuItem.Name = "BotonOriental19L11BToolStripMenuItem"
        resources.ApplyResources(Me.BotonOriental19L11BToolStripMenuItem, "BotonOriental19L11BToolStripMenuItem")
        Me.BotonOriental19L11BToolStripMenuItem.Tag = "2"
        '
        'BotonOriental11L9BToolStripMenuItem
        '
        Me.BotonOriental11L9BToolStripMenuItem.Name = "BotonOriental11L9BToolStripMenuItem"
        resources.ApplyResources(Me.BotonOriental11L9BToolStripMenuItem, "BotonOriental11L9BToolStripMenuItem")
        Me.BotonOriental11L9BToolStripMenuItem.Tag = "3"
        '
        'Gaucho13L8B2PassesToolStripMenuItem
        '
        Me.Gaucho13L8B2PassesToolStripMenuItem.Name = "Gaucho13L8B2PassesToolStripMenuItem"
        resources.ApplyResources(Me.Gaucho13L8B2PassesToolStripMenuItem, "Gaucho13L8B2PassesToolStripMenuItem")
        Me.Gaucho13L8B2PassesToolStripMenuItem.Tag = "4"
        '
        'Gaucho13L8B3PassesToolStripMenuItem
        '
        Me.Gaucho13L8B3PassesToolStripMenuItem.Name = "Gaucho13L8B3PassesToolStripMenuItem"
        resources.ApplyResources(Me.Gaucho13L8B3PassesToolStripMenuItem, "Gaucho13L8B3PassesToolStripMenuItem")
        Me.Gaucho13L8B3PassesToolStripMenuItem.Tag = "5"
        '
        'Ginfer11L9BToolStripMenuItem
        '
        Me.Ginfer11L9BToolStripMenuItem.Name = "Ginfer11L9BToolStripMenuItem"
        resources.ApplyResources(Me.Ginfer11L9BToolStripMenuItem, "Ginfer11L9BToolStripMenuItem")
        Me.Ginfer11L9BToolStripMenuItem.Tag = "6"
        '
        'HeadHunter11L8B2PassesToolStripMenuItem
        '
        Me.HeadHunter11L8B2PassesToolStripMenuItem.Name = "HeadHunter11L8B2PassesToolStripMenuItem"
        resources.ApplyResources(Me.HeadHunter11L8B2PassesToolStripMenuItem, "HeadHunter11L8B2PassesToolStripMenuItem")
        Me.HeadHunter11L8B2PassesToolStripMenuItem.Tag = "7"
        '
        'Gaucho13L8B2PassesToolStripMenuItem1
        '
        Me.Gaucho13L8B2PassesToolStripMenuItem1.Name = "Gaucho13L8B2PassesToolStripMenuItem1"
        resources.ApplyResources(Me.Gaucho13L8B2PassesToolStripMenuItem1, "Gaucho13L8B2PassesToolStripMenuItem1")
        Me.Gaucho13L8B2PassesToolStripMenuItem1.Tag = "8"
        '
        'Samuel8L13BToolStripMenuItem
        '
        Me.Samuel8L13BToolStripMenuItem.Name = "Samuel8L13BToolStripMenuItem"
        resources.ApplyResources(Me.Samuel8L13BToolStripMenuItem, "Samuel8L13BToolStripMenuItem")
        Me.Samuel8L13BToolStripMenuItem.Tag = "9"
        '
        'NiRangNiColonneToolStripMenuItem
        '
        Me.NiRangNiColonneToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BasketWeaveToolStripMenuItem, Me.CharlesHamel13L9BToolStripMenuItem, Me.FastHelix17L10BToolStripMenuItem, Me.SlowHelix22L15BToolStripMenuItem, Me.SchaakeN41ToolStripMenuItem})
        Me.NiRangNiColonneToolStripMenuItem.Name = "NiRangNiColonneToolStripMenuItem"
        resources.ApplyResources(Me.NiRangNiColonneToolStripMenuItem, "NiRangNiColonneToolStripMenuItem")
        '
        'BasketWeaveToolStripMenuItem
        '
        Me.BasketWeaveToolStripMenuItem.Name = "BasketWeaveToolStripMenuItem"
        resources.ApplyResources(Me.BasketWeaveToolStripMenuItem, "BasketWeaveToolStripMenuItem")
        Me.BasketWeaveToolStripMenuItem.Tag = "20"
        '
        'CharlesHamel13L9BToolStripMenuItem
        '
        Me.CharlesHamel13L9BToolStripMenuItem.Name = "CharlesHamel13L9BToolStripMenuItem"
        resources.ApplyResources(Me.CharlesHamel13L9BToolStripMenuItem, "CharlesHamel13L9BToolStripMenuItem")
        Me.CharlesHamel13L9BToolStripMenuItem.Tag = "21"
        '
        'FastHelix17L10BToolStripMenuItem
        '
        Me.FastHelix17L10BToolStripMenuItem.Name = "FastHelix17L10BToolStripMenuItem"
        resources.ApplyResources(Me.FastHelix17L10BToolStripMenuItem, "FastHelix17L10BToolStripMenuItem")
        Me.FastHelix17L10BToolStripMenuItem.Tag = "22"
        '
        'SlowHelix22L15BToolStripMenuItem
        '
        Me.SlowHelix22L15BToolStripMenuItem.Name = "SlowHelix22L15BToolStripMenuItem"
        resources.ApplyResources(Me.SlowHelix22L15BToolStripMenuItem, "SlowHelix22L15BToolStripMenuItem")
        Me.SlowHelix22L15BToolStripMenuItem.Tag = "23"
        '
        'SchaakeN41ToolStripMenuItem
        '
        Me.SchaakeN41ToolStripMenuItem.Name = "SchaakeN41ToolStripMenuItem"
        resources.ApplyResources(Me.SchaakeN41ToolStripMenuItem, "SchaakeN41ToolStripMenuItem")
        Me.SchaakeN41ToolStripMenuItem.Tag = "24"
        '
        'L6BToolStripMenuItem
        '
        Me.L6BToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CodageBonnetTurcToolStripMenuItem, Me.CodageColonneToolStripMenuItem1, Me.CodageRangToolStripMenuItem1, Me.CodageNiRangNiColonneToolStripMenuItem})
        Me.L6BToolStripMenuItem.Name = "L6BToolStripMenuItem"
        resources.ApplyResources(Me.L6BToolStripMenuItem, "L6BToolStripMenuItem")
        '
        'CodageBonnetTurcToolStripMenuItem
        '
        Me.CodageBonnetTurcToolStripMenuItem.Name = "CodageBonnetTurcToolStripMenuItem"
        resources.ApplyResources(Me.CodageBonnetTurcToolStripMenuItem, "CodageBonnetTurcToolStripMenuItem")
        Me.CodageBonnetTurcToolStripMenuItem.Tag = "30"
        '
        'CodageColonneToolStripMenuItem1
        '
        Me.CodageColonneToolStripMenuItem1.Name = "CodageColonneToolStripMenuItem1"
        resources.ApplyResources(Me.CodageColonneToolStripMenuItem1, "CodageColonneToolStripMenuItem1")
        Me.CodageColonneToolStripMenuItem1.Tag = "31"
        '
        'CodageRangToolStripMenuItem1
        '
        Me.CodageRangToolStripMenuItem1.Name = "CodageRangToolStripMenuItem1"
        resources.ApplyResources(Me.CodageRangToolStripMenuItem1, "CodageRangToolStripMenuItem1")
        Me.CodageRangToolStripMenuItem1.Tag = "32"
        '
        'CodageNiRangNiColonneToolStripMenuItem
        '
        Me.CodageNiRangNiColonneToolStripMenuItem.Name = "CodageNiRangNiColonneToolStripMenuItem"
        resources.ApplyResources(Me.CodageNiRangNiColonneToolStripMenuItem, "CodageNiRangNiColonneToolStripMenuItem")
        Me.CodageNiRangNiColonneToolStripMenuItem.Tag = "33"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        resources.ApplyResources(Me.ToolStripSeparator18, "ToolStripSeparator18")
        '
        'Recouvrement72FacesToolStripMenuItem
        '
        Me.Recouvrement72FacesToolStripMenuItem.Name = "Recouvrement72FacesToolStripMenuItem"
        resources.ApplyResources(Me.Recouvrement72FacesToolStripMenuItem, "Recouvrement72FacesToolStripMenuItem")
        Me.Recouvrement72FacesToolStripMenuItem.Tag = "40"
        '
        'RecouvrementToolStripMenuItem
        '
        Me.RecouvrementToolStripMenuItem.Name = "RecouvrementToolStripMenuItem"
        resources.ApplyResources(Me.RecouvrementToolStripMenuItem, "RecouvrementToolStripMenuItem")
        Me.RecouvrementToolStripMenuItem.Tag = "41"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        resources.ApplyResources(Me.ToolStripSeparator19, "ToolStripSeparator19")
        '
        'MöbiusToolStripMenuItem
        '
        Me.MöbiusToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SimpleMöbiusToolStripMenuItem, Me.DoubleMöbius5L29B5Lm43BmToolStripMenuItem})
        Me.MöbiusToolStripMenuItem.Name = "MöbiusToolStripMenuItem"
        resources.ApplyResources(Me.MöbiusToolStripMenuItem, "MöbiusToolStripMenuItem")
        Me.MöbiusToolStripMenuItem.Tag = ""
        '
        'SimpleMöbiusToolStripMenuItem
        '
        Me.SimpleMöbiusToolStripMenuItem.Name = "SimpleMöbiusToolStripMenuItem"
        resources.ApplyResources(Me.SimpleMöbiusToolStripMenuItem, "SimpleMöbiusToolStripMenuItem")
        Me.SimpleMöbiusToolStripMenuItem.Tag = "42"
        '
        'DoubleMöbius5L29B5Lm43BmToolStripMenuItem
        '
        Me.DoubleMöbius5L29B5Lm43BmToolStripMenuItem.Name = "DoubleMöbius5L29B5Lm43BmToolStripMenuItem"
        resources.ApplyResources(Me.DoubleMöbius5L29B5Lm43BmToolStripMenuItem, "DoubleMöbius5L29B5Lm43BmToolStripMenuItem")
        Me.DoubleMöbius5L29B5Lm43BmToolStripMenuItem.Tag = "45"
        '
        'MatthewWalkerToolStripMenuItem
        '
        Me.MatthewWalkerToolStripMenuItem.Name = "MatthewWalkerToolStripMenuItem"
        resources.ApplyResources(Me.MatthewWalkerToolStripMenuItem, "MatthewWalkerToolStripMenuItem")
        Me.MatthewWalkerToolStripMenuItem.Tag = "43"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        resources.ApplyResources(Me.ToolStripSeparator20, "ToolStripSeparator20")
        '
        'PareBattagePorteClésToolStripMenuItem
        '
        Me.PareBattagePorteClésToolStripMenuItem.Name = "PareBattagePorteClésToolStripMenuItem"
        resources.ApplyResources(Me.PareBattagePorteClésToolStripMenuItem, "PareBattagePorteClésToolStripMenuItem")
        Me.PareBattagePorteClésToolStripMenuItem.Tag = "44"
        '
        'AideToolStripMenuItem
        '
        Me.AideToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ManuelUtilisateurToolStripMenuItem, Me.ManuelUtilisateurV2ToolStripMenuItem, Me.ManuelUtilisateurV1ToolStripMenuItem, Me.ToolStripSeparator1, Me.InformationToolStripMenuItem, Me.ManuelUtilisateurLicenceToolStripMenuItem, Me.TutorielArianeToolStripMenuItem, Me.DemandeToolStripMenuItem, Me.ToolStripSeparator22, Me.ToolStripMenuItem1, Me.AProposDArianeToolStripMenuItem})
        Me.AideToolStripMenuItem.Name = "AideToolStripMenuItem"
        resources.ApplyResources(Me.AideToolStripMenuItem, "AideToolStripMenuItem")
        '
        'ManuelUtilisateurToolStripMenuItem
        '
        Me.ManuelUtilisateurToolStripMenuItem.Name = "ManuelUtilisateurToolStripMenuItem"
        resources.ApplyResources(Me.ManuelUtilisateurToolStripMenuItem, "ManuelUtilisateurToolStripMenuItem")
        Me.ManuelUtilisateurToolStripMenuItem.Tag = "1"
        '
        'ManuelUtilisateurV2ToolStripMenuItem
        '
        Me.ManuelUtilisateurV2ToolStripMenuItem.Name = "ManuelUtilisateurV2ToolStripMenuItem"
        resources.ApplyResources(Me.ManuelUtilisateurV2ToolStripMenuItem, "ManuelUtilisateurV2ToolStripMenuItem")
        Me.ManuelUtilisateurV2ToolStripMenuItem.Tag = "2"
        '
        'ManuelUtilisateurV1ToolStripMenuItem
        '
        Me.ManuelUtilisateurV1ToolStripMenuItem.Name = "ManuelUtilisateurV1ToolStripMenuItem"
        resources.ApplyResources(Me.ManuelUtilisateurV1ToolStripMenuItem, "ManuelUtilisateurV1ToolStripMenuItem")
        Me.ManuelUtilisateurV1ToolStripMenuItem.Tag = "3"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'InformationToolStripMenuItem
        '
        Me.InformationToolStripMenuItem.Name = "InformationToolStripMenuItem"
        resources.ApplyResources(Me.InformationToolStripMenuItem, "InformationToolStripMenuItem")
        Me.InformationToolStripMenuItem.Tag = "6"
        '
        'ManuelUtilisateurLicenceToolStripMenuItem
        '
        Me.ManuelUtilisateurLicenceToolStripMenuItem.Name = "ManuelUtilisateurLicenceToolStripMenuItem"
        resources.ApplyResources(Me.ManuelUtilisateurLicenceToolStripMenuItem, "ManuelUtilisateurLicenceToolStripMenuItem")
        Me.ManuelUtilisateurLicenceToolStripMenuItem.Tag = "4"
        '
        'TutorielArianeToolStripMenuItem
        '
        Me.TutorielArianeToolStripMenuItem.Name = "TutorielArianeToolStripMenuItem"
        resources.ApplyResources(Me.TutorielArianeToolStripMenuItem, "TutorielArianeToolStripMenuItem")
        Me.TutorielArianeToolStripMenuItem.Tag = "5"
        '
        'DemandeToolStripMenuItem
        '
        Me.DemandeToolStripMenuItem.Name = "DemandeToolStripMenuItem"
        resources.ApplyResources(Me.DemandeToolStripMenuItem, "DemandeToolStripMenuItem")
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        resources.ApplyResources(Me.ToolStripSeparator22, "ToolStripSeparator22")
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        '
        'AProposDArianeToolStripMenuItem
        '
        Me.AProposDArianeToolStripMenuItem.Name = "AProposDArianeToolStripMenuItem"
        resources.ApplyResources(Me.AProposDArianeToolStripMenuItem, "AProposDArianeToolStripMenuItem")
        '
        'lblLicence
        '
        resources.ApplyResources(Me.lblLicence, "lblLicence")
        Me.lblLicence.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblLicence.CausesValidation = False
        Me.lblLicence.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblLicence.ForeColor = System.Drawing.Color.Maroon
        Me.Warning.SetIconAlignment(Me.lblLicence, CType(resources.GetObject("lblLicence.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.WarningSauvAri.SetIconAlignment(Me.lblLicence, CType(resources.GetObject("lblLicence.IconAlignment1"), System.Windows.Forms.ErrorIconAlignment))
        Me.lblLicence.Name = "lblLicence"
        Me.lblLicence.Tag = "Version d'évaluation"
        '
        'numCroise
        '
        Me.WarningSauvAri.SetIconAlignment(Me.numCroise, CType(resources.GetObject("numCroise.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.Warning.SetIconAlignment(Me.numCroise, CType(resources.GetObject("numCroise.IconAlignment1"), System.Windows.Forms.ErrorIconAlignment))
        resources.ApplyResources(Me.numCroise, "numCroise")
        Me.numCroise.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.numCroise.Name = "numCroise"
        Me.numCroise.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ctxCroisement
        '
        Me.WarningSauvAri.SetIconAlignment(Me.ctxCroisement, CType(resources.GetObject("ctxCroisement.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.Warning.SetIconAlignment(Me.ctxCroisement, CType(resources.GetObject("ctxCroisement.IconAlignment1"), System.Windows.Forms.ErrorIconAlignment))
        Me.ctxCroisement.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopierColonneToolStripMenuItem, Me.CopierRangToolStripMenuItem, Me.CopierDPPaireToolStripMenuItem, Me.CopierDPImpaireToolStripMenuItem, Me.CopierZoneToolStripMenuItem, Me.ToolStripSeparator3, Me.CollerColonneToolStripMenuItem})
        Me.ctxCroisement.Name = "ctxCroisement"
        resources.ApplyResources(Me.ctxCroisement, "ctxCroisement")
        '
        'CopierColonneToolStripMenuItem
        '
        Me.CopierColonneToolStripMenuItem.Name = "CopierColonneToolStripMenuItem"
        resources.ApplyResources(Me.CopierColonneToolStripMenuItem, "CopierColonneToolStripMenuItem")
        Me.CopierColonneToolStripMenuItem.Tag = "1"
        '
        'CopierRangToolStripMenuItem
        '
        Me.CopierRangToolStripMenuItem.Name = "CopierRangToolStripMenuItem"
        resources.ApplyResources(Me.CopierRangToolStripMenuItem, "CopierRangToolStripMenuItem")
        Me.CopierRangToolStripMenuItem.Tag = "2"
        '
        'CopierDPPaireToolStripMenuItem
        '
        resources.ApplyResources(Me.CopierDPPaireToolStripMenuItem, "CopierDPPaireToolStripMenuItem")
        Me.CopierDPPaireToolStripMenuItem.Name = "CopierDPPaireToolStripMenuItem"
        Me.CopierDPPaireToolStripMenuItem.Tag = "3"
        '
        'CopierDPImpaireToolStripMenuItem
        '
        resources.ApplyResources(Me.CopierDPImpaireToolStripMenuItem, "CopierDPImpaireToolStripMenuItem")
        Me.CopierDPImpaireToolStripMenuItem.Name = "CopierDPImpaireToolStripMenuItem"
        Me.CopierDPImpaireToolStripMenuItem.Tag = "4"
        '
        'CopierZoneToolStripMenuItem
        '
        resources.ApplyResources(Me.CopierZoneToolStripMenuItem, "CopierZoneToolStripMenuItem")
        Me.CopierZoneToolStripMenuItem.Name = "CopierZoneToolStripMenuItem"
        Me.CopierZoneToolStripMenuItem.Tag = "5"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'CollerColonneToolStripMenuItem
        '
        resources.ApplyResources(Me.CollerColonneToolStripMenuItem, "CollerColonneToolStripMenuItem")
        Me.CollerColonneToolStripMenuItem.Name = "CollerColonneToolStripMenuItem"
        Me.CollerColonneToolStripMenuItem.Tag = "1"
        '
        'Outils1
        '
        Me.Outils1.AllowItemReorder = True
        resources.ApplyResources(Me.Outils1, "Outils1")
        Me.Warning.SetIconAlignment(Me.Outils1, CType(resources.GetObject("Outils1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.WarningSauvAri.SetIconAlignment(Me.Outils1, CType(resources.GetObject("Outils1.IconAlignment1"), System.Windows.Forms.ErrorIconAlignment))
        Me.Outils1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OuvrirToolStripButton, Me.EnregistrerToolStripButton})
        Me.Outils1.Name = "Outils1"
        '
        'OuvrirToolStripButton
        '
        Me.OuvrirToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OuvrirToolStripButton.Image = My.Resources.Resources.openHS
        resources.ApplyResources(Me.OuvrirToolStripButton, "OuvrirToolStripButton")
        Me.OuvrirToolStripButton.Name = "OuvrirToolStripButton"
        '
        'EnregistrerToolStripButton
        '
        Me.EnregistrerToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EnregistrerToolStripButton.Image = My.Resources.Resources.saveHS
        resources.ApplyResources(Me.EnregistrerToolStripButton, "EnregistrerToolStripButton")
        Me.EnregistrerToolStripButton.Name = "EnregistrerToolStripButton"
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.SplitContainer1)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.SplitContainer3)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ToolTip
        '
        Me.ToolTip.AutomaticDelay = 50
        Me.ToolTip.AutoPopDelay = 10000
        Me.ToolTip.InitialDelay = 1
        Me.ToolTip.ReshowDelay = 1
        Me.ToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'ArianeOuvrir
        '
        Me.ArianeOuvrir.DefaultExt = "*.Ari"
        Me.ArianeOuvrir.FileName = "OpenFileDialog1"
        resources.ApplyResources(Me.ArianeOuvrir, "ArianeOuvrir")
        '
        'Timer1
        '
        Me.Timer1.Interval = 6000
        '
        'Timer
        '
        Me.Timer.Interval = 3000
        '
        'WarningSauvAri
        '
        Me.WarningSauvAri.ContainerControl = Me
        '
        'ColorDialog
        '
        Me.ColorDialog.FullOpen = True
        '
        'Timer4
        '
        Me.Timer4.Interval = 2000
        '
        'PommeauDeLevierDeVitesseToolStripMenuItem
        '
        Me.PommeauDeLevierDeVitesseToolStripMenuItem.Name = "PommeauDeLevierDeVitesseToolStripMenuItem"
        resources.ApplyResources(Me.PommeauDeLevierDeVitesseToolStripMenuItem, "PommeauDeLevierDeVitesseToolStripMenuItem")
        Me.PommeauDeLevierDeVitesseToolStripMenuItem.Tag = "46"
        '
        'grpTestFonction
        '
        Me.grpTestFonction.Controls.Add(Me.Label37)
        Me.grpTestFonction.Controls.Add(Me.Button7)
        Me.grpTestFonction.Controls.Add(Me.Button6)
        Me.grpTestFonction.Controls.Add(Me.Button5)
        Me.grpTestFonction.Controls.Add(Me.Button4)
        Me.grpTestFonction.Controls.Add(Me.Button3)
        Me.grpTestFonction.Controls.Add(Me.Button1)
        Me.grpTestFonction.Controls.Add(Me.Button2)
        resources.ApplyResources(Me.grpTestFonction, "grpTestFonction")
        Me.grpTestFonction.Name = "grpTestFonction"
        Me.grpTestFonction.TabStop = False
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.Name = "Label37"
        '
        'Button7
        '
        resources.ApplyResources(Me.Button7, "Button7")
        Me.Button7.Name = "Button7"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        resources.ApplyResources(Me.Button6, "Button6")
        Me.Button6.Name = "Button6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        resources.ApplyResources(Me.Button5, "Button5")
        Me.Button5.Name = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        resources.ApplyResources(Me.Button4, "Button4")
        Me.Button4.Name = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.Name = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'frmAriane
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Controls.Add(Me.Outils1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Outils)
        Me.Controls.Add(Me.lblLicence)
        Me.Controls.Add(Me.mnuAriane)
        Me.Name = "frmAriane"
        Me.Tag = "Ariane"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitAriane.Panel1.ResumeLayout(False)
        Me.SplitAriane.Panel2.ResumeLayout(False)
        Me.SplitAriane.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.grpMode.ResumeLayout(False)
        Me.grpMode.PerformLayout()
        Me.grpResultat.ResumeLayout(False)
        Me.grpResultat.PerformLayout()
        CType(Me.pcbLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCroisements.ResumeLayout(False)
        Me.grpCroisements.PerformLayout()
        CType(Me.numCroiseRang, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCroiseColonne, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDonnees.ResumeLayout(False)
        Me.grpDonnees.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.numEmpilementHaut, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.numAnseBas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numEmpilementBas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLargeur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.numPinDecalage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPinEcartement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPinHauteur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPinLargeur, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCroise.ResumeLayout(False)
        Me.grpCroise.PerformLayout()
        Me.grpGrille.ResumeLayout(False)
        Me.grpGrille.PerformLayout()
        Me.SplitSchaake.Panel1.ResumeLayout(False)
        Me.SplitSchaake.Panel2.ResumeLayout(False)
        Me.SplitSchaake.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.MainLayoutPanel.ResumeLayout(False)
        Me.MainLayoutPanel.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.pcbAriane, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxMenuRec.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        Me.SplitInfo.Panel1.ResumeLayout(False)
        Me.SplitInfo.Panel2.ResumeLayout(False)
        Me.SplitInfo.Panel2.PerformLayout()
        Me.SplitInfo.ResumeLayout(False)
        Me.ctxMenuInfo.ResumeLayout(False)
        CType(Me.Warning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Outils.ResumeLayout(False)
        Me.Outils.PerformLayout()
        Me.mnuAriane.ResumeLayout(False)
        Me.mnuAriane.PerformLayout()
        CType(Me.numCroise, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxCroisement.ResumeLayout(False)
        Me.Outils1.ResumeLayout(False)
        Me.Outils1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.WarningSauvAri, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTestFonction.ResumeLayout(False)
        Me.grpTestFonction.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
