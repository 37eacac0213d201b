' Sets up the main window's controls, drawing pens and message resources, and adjusts some
' controls so they behave under Mono as they do under Windows. The constructor runs in a fixed
' order. InitializeComponent comes first because every later step reads controls it sets up. Then
' come the resource manager, the helper object and the pens. Next are the Mono adjustments:
' spinner clicks are forwarded to their counters, the text box's own menu is removed, and the
' toolbar text boxes get a minimum width. GestionGrille runs last, with the stored grid setting.
' The pens and bitmap fields are drawing state that the rest of the class shares.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Threading
Imports System.Resources
Imports System.Windows.Forms.VisualStyles


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAriane
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so any handler bound to it with a Handles clause
    ''' follows whatever object is assigned to the field, including the one InitializeComponent
    ''' assigns.
    ''' </summary>
    Friend WithEvents Warning As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Outils As System.Windows.Forms.ToolStrip
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ArianeOuvrir As System.Windows.Forms.OpenFileDialog
    Friend WithEvents mnuAriane As System.Windows.Forms.MenuStrip
    Friend WithEvents FichierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OutilsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OuvrirToolMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuitterToolMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxMenuRec As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EpaisseurCroisement As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Police As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripQuadrillage As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripPins As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripCroise As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLblDP As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TooltxtDPEnCours As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TooltxtPinDep As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TooltxtPinArr As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctxMenuGrille1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxMenuGrille2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxMenuGrille3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripPostIt As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctxMenuSaveCadre As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArianeSauve As System.Windows.Forms.SaveFileDialog
    Friend WithEvents CopierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopierToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripPdf As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripInverse As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripRotation As System.Windows.Forms.ToolStripButton
    Friend WithEvents AideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManuelUtilisateurToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManuelUtilisateurLicenceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DemandeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AProposDArianeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents NoeudsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblLicence As System.Windows.Forms.Label
    Friend WithEvents TutorielArianeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EpaisseurTrait As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripCouleur As System.Windows.Forms.ToolStripButton
    Friend WithEvents WarningSauvAri As System.Windows.Forms.ErrorProvider
    ''' <summary>
    ''' This counter is not in the constructor's spinner list, so under Mono its arrow clicks are
    ''' not forwarded to its Click event.
    ''' </summary>
    Friend WithEvents numCroise As System.Windows.Forms.NumericUpDown
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CouleurDuFondToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxCroisement As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopierColonneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CollerColonneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopierRangToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopierDPPaireToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopierDPImpaireToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopierZoneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SauvegardeV3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CalculateurToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripFin As System.Windows.Forms.ToolStripButton
    Friend WithEvents ManuelUtilisateurV2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManuelUtilisateurV1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This split button sits among thirteen menu item fields, Normal and Item1 to Item11; the
    ''' names alone do not tell which value each item stands for.
    ''' </summary>
    Friend WithEvents ToolStripZoom As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents Normal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Outils1 As System.Windows.Forms.ToolStrip
    Friend WithEvents OuvrirToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents EnregistrerToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents AriTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JpgTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents boutonInverseur As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents btnPasAPas As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnNormal As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCroisement As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PommeauDeLevierDeVitesseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents grpTestFonction As System.Windows.Forms.GroupBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button

    ''' <summary>
    ''' Shared, so there is one thread reference for the whole class, and every instance of the form
    ''' sees the same value.
    ''' </summary>
    Private Shared NouveauThread As Thread
    Private LongTraitY As Integer 'Pour le quadrillage
    ''' <summary>
    ''' The ReadOnly fields can only be set in the constructor, so each one keeps the object created
    ''' there for the life of the form.
    ''' </summary>
    Private ReadOnly MessageRessource As ResourceManager
    Private EmpilementHautPrecedent As Integer
    Private ReadOnly Serial As ArianeDivers
    Private LargeurEnCours As Integer
    ''' <summary>
    ''' The four pens are created once in the constructor and reused for every drawing, instead of
    ''' being built again on each paint.
    ''' </summary>
    Private ReadOnly TraitViolet As Pen
    Private ReadOnly TraitQuadrillage As Pen
    Private ReadOnly TraitCadre As Pen
    Private ReadOnly TraitErreur As Pen
    ''' <summary>
    ''' Bitmap and Graphics kept on the form, so a drawing surface can persist between calls rather
    ''' than live only inside one method.
    ''' </summary>
    Private MyBitMap As Bitmap
    Private NouveauDessin As Graphics

    ''' <summary>
    ''' The order of the steps matters: everything after InitializeComponent reaches controls or
    ''' fields that must already exist.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Resources are looked up under the base name "Ariane.MessageAriane" in the assembly that
        ' holds this form. Each later string lookup through this manager picks the resource set of
        ' the current UI culture.
        MessageRessource = New ResourceManager("Ariane.MessageAriane", GetType(frmAriane).Assembly)
        Serial = New ArianeDivers
        ' Pen widths are 2 for the violet line, 1 for the grid and the frame, and 3 for the red
        ' error line.
        TraitViolet = New Pen(Color.DarkViolet, 2)
        TraitQuadrillage = New Pen(Color.LightGray, 1)
        TraitCadre = New Pen(Color.DimGray, 1)
        TraitErreur = New Pen(Color.Red, 3)
        ' Mono ne lève pas le Click d'un NumericUpDown quand on clique sur ses flèches, comme le fait
        ' Windows : le clic des flèches est rendu au compteur. Mono lève ce Click avant d'avoir relâché la
        ' flèche (sa répétition continuerait derrière un message) : il est rendu une fois la flèche relâchée.
        For Each Compteur As NumericUpDown In {numEmpilementBas, numLargeur, numAnseBas, numX, numEmpilementHaut, numCroiseColonne, numCroiseRang, numPinHauteur, numPinLargeur}
            ' The lambda below captures this local, so each handler raises Click on the counter it
            ' was attached to and not on another one from the list.
            Dim Proprietaire As NumericUpDown = Compteur
            ' Only the counter's direct child controls are searched; nothing deeper is visited.
            For Each Partie As Control In Compteur.Controls
                ' The child is found by its runtime type name only. If no child carries this exact
                ' name, no handler is attached, and the counter keeps its default click behaviour.
                If Partie.GetType().Name = "UpDownSpinner" Then
                    ' BeginInvoke queues the call on the counter's message loop instead of running
                    ' it inside the spinner's own Click. Reflection then reaches Control.OnClick,
                    ' which is protected, on the owning counter and passes EventArgs.Empty. As a
                    ' result, whatever handles the counter's Click runs as if the counter itself
                    ' had been clicked.
                    AddHandler Partie.Click, Sub() Proprietaire.BeginInvoke(New Action(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Proprietaire, {EventArgs.Empty})))
                End If
            Next
        Next
        ' Sous Mono, le menu propre à une zone de texte passe avant son ContextMenuStrip.
        txtMatrice.ContextMenu = Nothing
        ' Sous Mono, les zones de texte de la barre d'outils (pas à pas) prennent une largeur nulle.
        For Each Zone As ToolStripTextBox In {TooltxtDPEnCours, TooltxtPinDep, TooltxtPinArr}
            ' Only the width is held at 40 pixels; a height of 0 sets no minimum height, so the
            ' toolbar still decides how tall each box is.
            Zone.TextBox.MinimumSize = New Size(40, 0)
        Next
        ' Called last, after the pens, the resource manager and the Mono adjustments are in place,
        ' with the grid value read from Configuration.Grille.
        GestionGrille(Configuration.Grille)
    End Sub
End Class
