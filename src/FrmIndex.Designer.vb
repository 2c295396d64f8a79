<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmIndex
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmIndex))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FichierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NouveauProjetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OuvrirUnProjetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.EnregistrerLeProjetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EnregistrerLeProjetSousToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ConfigurationDeLimprimanteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImpressionDuDessinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.QuitterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HypothèsesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuHypoGeneral = New System.Windows.Forms.ToolStripMenuItem
        Me.CaractéristiquesDuBétonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CaractéristiquesDeLacierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSol = New System.Windows.Forms.ToolStripMenuItem
        Me.DispositionsGéométriquesEtSuperstructuresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SécuritéAuSéismeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrédimensionnementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VérificationAciersImposésToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChargesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExécuterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RésuméDesDispositionsConstructivesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCalcul = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuResultat = New System.Windows.Forms.ToolStripMenuItem
        Me.NoteDeCalculToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DessinCoffrageFerraillageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MétréToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OutilsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CalculatriceWindowsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CombinaisonsAciersHAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CalculetteBAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.AideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AProposDeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NomenclatureTreillisSoudésToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.FileName = "doc1"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FichierToolStripMenuItem, Me.HypothèsesToolStripMenuItem, Me.ChargesToolStripMenuItem, Me.ExécuterToolStripMenuItem, Me.MnuResultat, Me.OutilsToolStripMenuItem, Me.ToolStripMenuItem3})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1014, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FichierToolStripMenuItem
        '
        Me.FichierToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NouveauProjetToolStripMenuItem, Me.OuvrirUnProjetToolStripMenuItem, Me.ToolStripSeparator1, Me.EnregistrerLeProjetToolStripMenuItem, Me.EnregistrerLeProjetSousToolStripMenuItem, Me.ToolStripSeparator2, Me.ConfigurationDeLimprimanteToolStripMenuItem, Me.ImpressionDuDessinToolStripMenuItem, Me.ToolStripSeparator3, Me.QuitterToolStripMenuItem})
        Me.FichierToolStripMenuItem.Name = "FichierToolStripMenuItem"
        Me.FichierToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.FichierToolStripMenuItem.Text = "Fichier"
        '
        'NouveauProjetToolStripMenuItem
        '
        Me.NouveauProjetToolStripMenuItem.Image = CType(resources.GetObject("NouveauProjetToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NouveauProjetToolStripMenuItem.Name = "NouveauProjetToolStripMenuItem"
        Me.NouveauProjetToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.NouveauProjetToolStripMenuItem.Text = "Nouveau projet"
        '
        'OuvrirUnProjetToolStripMenuItem
        '
        Me.OuvrirUnProjetToolStripMenuItem.Image = CType(resources.GetObject("OuvrirUnProjetToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OuvrirUnProjetToolStripMenuItem.Name = "OuvrirUnProjetToolStripMenuItem"
        Me.OuvrirUnProjetToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.OuvrirUnProjetToolStripMenuItem.Text = "Ouvrir un projet"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(221, 6)
        '
        'EnregistrerLeProjetToolStripMenuItem
        '
        Me.EnregistrerLeProjetToolStripMenuItem.Image = CType(resources.GetObject("EnregistrerLeProjetToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EnregistrerLeProjetToolStripMenuItem.Name = "EnregistrerLeProjetToolStripMenuItem"
        Me.EnregistrerLeProjetToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.EnregistrerLeProjetToolStripMenuItem.Text = "Enregistrer le projet"
        '
        'EnregistrerLeProjetSousToolStripMenuItem
        '
        Me.EnregistrerLeProjetSousToolStripMenuItem.Name = "EnregistrerLeProjetSousToolStripMenuItem"
        Me.EnregistrerLeProjetSousToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.EnregistrerLeProjetSousToolStripMenuItem.Text = "Enregistrer le projet sous"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(221, 6)
        '
        'ConfigurationDeLimprimanteToolStripMenuItem
        '
        Me.ConfigurationDeLimprimanteToolStripMenuItem.Enabled = False
        Me.ConfigurationDeLimprimanteToolStripMenuItem.Name = "ConfigurationDeLimprimanteToolStripMenuItem"
        Me.ConfigurationDeLimprimanteToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.ConfigurationDeLimprimanteToolStripMenuItem.Text = "Configuration de l'imprimante"
        '
        'ImpressionDuDessinToolStripMenuItem
        '
        Me.ImpressionDuDessinToolStripMenuItem.Enabled = False
        Me.ImpressionDuDessinToolStripMenuItem.Name = "ImpressionDuDessinToolStripMenuItem"
        Me.ImpressionDuDessinToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.ImpressionDuDessinToolStripMenuItem.Text = "Impression du dessin"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(221, 6)
        '
        'QuitterToolStripMenuItem
        '
        Me.QuitterToolStripMenuItem.Image = CType(resources.GetObject("QuitterToolStripMenuItem.Image"), System.Drawing.Image)
        Me.QuitterToolStripMenuItem.Name = "QuitterToolStripMenuItem"
        Me.QuitterToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.QuitterToolStripMenuItem.Text = "Quitter"
        '
        'HypothèsesToolStripMenuItem
        '
        Me.HypothèsesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuHypoGeneral, Me.CaractéristiquesDuBétonToolStripMenuItem, Me.CaractéristiquesDeLacierToolStripMenuItem, Me.MnuSol, Me.DispositionsGéométriquesEtSuperstructuresToolStripMenuItem, Me.SécuritéAuSéismeToolStripMenuItem, Me.PrédimensionnementToolStripMenuItem, Me.VérificationAciersImposésToolStripMenuItem})
        Me.HypothèsesToolStripMenuItem.Name = "HypothèsesToolStripMenuItem"
        Me.HypothèsesToolStripMenuItem.Size = New System.Drawing.Size(76, 20)
        Me.HypothèsesToolStripMenuItem.Text = "Hypothèses"
        '
        'MnuHypoGeneral
        '
        Me.MnuHypoGeneral.Name = "MnuHypoGeneral"
        Me.MnuHypoGeneral.Size = New System.Drawing.Size(301, 22)
        Me.MnuHypoGeneral.Text = "Hypothèses générales"
        '
        'CaractéristiquesDuBétonToolStripMenuItem
        '
        Me.CaractéristiquesDuBétonToolStripMenuItem.Name = "CaractéristiquesDuBétonToolStripMenuItem"
        Me.CaractéristiquesDuBétonToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.CaractéristiquesDuBétonToolStripMenuItem.Text = "Caractéristiques du béton"
        '
        'CaractéristiquesDeLacierToolStripMenuItem
        '
        Me.CaractéristiquesDeLacierToolStripMenuItem.Name = "CaractéristiquesDeLacierToolStripMenuItem"
        Me.CaractéristiquesDeLacierToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.CaractéristiquesDeLacierToolStripMenuItem.Text = "Caractéristiques de l'acier"
        '
        'MnuSol
        '
        Me.MnuSol.Name = "MnuSol"
        Me.MnuSol.Size = New System.Drawing.Size(301, 22)
        Me.MnuSol.Text = "Caractéristiques du sol"
        '
        'DispositionsGéométriquesEtSuperstructuresToolStripMenuItem
        '
        Me.DispositionsGéométriquesEtSuperstructuresToolStripMenuItem.Name = "DispositionsGéométriquesEtSuperstructuresToolStripMenuItem"
        Me.DispositionsGéométriquesEtSuperstructuresToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.DispositionsGéométriquesEtSuperstructuresToolStripMenuItem.Text = "Dispositions géométriques et superstructures"
        '
        'SécuritéAuSéismeToolStripMenuItem
        '
        Me.SécuritéAuSéismeToolStripMenuItem.Enabled = False
        Me.SécuritéAuSéismeToolStripMenuItem.Name = "SécuritéAuSéismeToolStripMenuItem"
        Me.SécuritéAuSéismeToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.SécuritéAuSéismeToolStripMenuItem.Text = "Sécurité au séisme"
        '
        'PrédimensionnementToolStripMenuItem
        '
        Me.PrédimensionnementToolStripMenuItem.Enabled = False
        Me.PrédimensionnementToolStripMenuItem.Name = "PrédimensionnementToolStripMenuItem"
        Me.PrédimensionnementToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.PrédimensionnementToolStripMenuItem.Text = "Prédimensionnement"
        '
        'VérificationAciersImposésToolStripMenuItem
        '
        Me.VérificationAciersImposésToolStripMenuItem.Enabled = False
        Me.VérificationAciersImposésToolStripMenuItem.Name = "VérificationAciersImposésToolStripMenuItem"
        Me.VérificationAciersImposésToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.VérificationAciersImposésToolStripMenuItem.Text = "Vérification aciers imposés"
        '
        'ChargesToolStripMenuItem
        '
        Me.ChargesToolStripMenuItem.Name = "ChargesToolStripMenuItem"
        Me.ChargesToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.ChargesToolStripMenuItem.Text = "Charges"
        '
        'ExécuterToolStripMenuItem
        '
        Me.ExécuterToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RésuméDesDispositionsConstructivesToolStripMenuItem, Me.mnuCalcul})
        Me.ExécuterToolStripMenuItem.Name = "ExécuterToolStripMenuItem"
        Me.ExécuterToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.ExécuterToolStripMenuItem.Text = "Exécuter"
        '
        'RésuméDesDispositionsConstructivesToolStripMenuItem
        '
        Me.RésuméDesDispositionsConstructivesToolStripMenuItem.Name = "RésuméDesDispositionsConstructivesToolStripMenuItem"
        Me.RésuméDesDispositionsConstructivesToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.RésuméDesDispositionsConstructivesToolStripMenuItem.Text = "Résumé des dispositions constructives"
        '
        'mnuCalcul
        '
        Me.mnuCalcul.Name = "mnuCalcul"
        Me.mnuCalcul.Size = New System.Drawing.Size(268, 22)
        Me.mnuCalcul.Text = "Calcul"
        '
        'MnuResultat
        '
        Me.MnuResultat.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NoteDeCalculToolStripMenuItem, Me.DessinCoffrageFerraillageToolStripMenuItem, Me.MétréToolStripMenuItem})
        Me.MnuResultat.Enabled = False
        Me.MnuResultat.Name = "MnuResultat"
        Me.MnuResultat.Size = New System.Drawing.Size(64, 20)
        Me.MnuResultat.Text = "Résultats"
        '
        'NoteDeCalculToolStripMenuItem
        '
        Me.NoteDeCalculToolStripMenuItem.Name = "NoteDeCalculToolStripMenuItem"
        Me.NoteDeCalculToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.NoteDeCalculToolStripMenuItem.Text = "Note de calcul"
        '
        'DessinCoffrageFerraillageToolStripMenuItem
        '
        Me.DessinCoffrageFerraillageToolStripMenuItem.Name = "DessinCoffrageFerraillageToolStripMenuItem"
        Me.DessinCoffrageFerraillageToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.DessinCoffrageFerraillageToolStripMenuItem.Text = "Dessin coffrage ferraillage"
        '
        'MétréToolStripMenuItem
        '
        Me.MétréToolStripMenuItem.Name = "MétréToolStripMenuItem"
        Me.MétréToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.MétréToolStripMenuItem.Text = "Métré"
        '
        'OutilsToolStripMenuItem
        '
        Me.OutilsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CalculatriceWindowsToolStripMenuItem, Me.CombinaisonsAciersHAToolStripMenuItem, Me.NomenclatureTreillisSoudésToolStripMenuItem, Me.CalculetteBAToolStripMenuItem})
        Me.OutilsToolStripMenuItem.Name = "OutilsToolStripMenuItem"
        Me.OutilsToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.OutilsToolStripMenuItem.Text = "Outils"
        '
        'CalculatriceWindowsToolStripMenuItem
        '
        Me.CalculatriceWindowsToolStripMenuItem.Image = CType(resources.GetObject("CalculatriceWindowsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CalculatriceWindowsToolStripMenuItem.Name = "CalculatriceWindowsToolStripMenuItem"
        Me.CalculatriceWindowsToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.CalculatriceWindowsToolStripMenuItem.Text = "Calculatrice Windows"
        '
        'CombinaisonsAciersHAToolStripMenuItem
        '
        Me.CombinaisonsAciersHAToolStripMenuItem.Name = "CombinaisonsAciersHAToolStripMenuItem"
        Me.CombinaisonsAciersHAToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.CombinaisonsAciersHAToolStripMenuItem.Text = "Combinaisons aciers HA"
        '
        'CalculetteBAToolStripMenuItem
        '
        Me.CalculetteBAToolStripMenuItem.Name = "CalculetteBAToolStripMenuItem"
        Me.CalculetteBAToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.CalculetteBAToolStripMenuItem.Text = "Calculette BA"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AideToolStripMenuItem, Me.AProposDeToolStripMenuItem})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem3.Text = "?"
        '
        'AideToolStripMenuItem
        '
        Me.AideToolStripMenuItem.Name = "AideToolStripMenuItem"
        Me.AideToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.AideToolStripMenuItem.Text = "Aide"
        '
        'AProposDeToolStripMenuItem
        '
        Me.AProposDeToolStripMenuItem.Image = CType(resources.GetObject("AProposDeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AProposDeToolStripMenuItem.Name = "AProposDeToolStripMenuItem"
        Me.AProposDeToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.AProposDeToolStripMenuItem.Text = "A propos de"
        '
        'NomenclatureTreillisSoudésToolStripMenuItem
        '
        Me.NomenclatureTreillisSoudésToolStripMenuItem.Name = "NomenclatureTreillisSoudésToolStripMenuItem"
        Me.NomenclatureTreillisSoudésToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.NomenclatureTreillisSoudésToolStripMenuItem.Text = "Nomenclature Treillis Soudés"
        '
        'FrmIndex
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1014, 699)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FrmIndex"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Semelle Béton Armé"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FichierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NouveauProjetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OuvrirUnProjetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HypothèsesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChargesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExécuterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuResultat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OutilsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EnregistrerLeProjetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnregistrerLeProjetSousToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents QuitterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CaractéristiquesDuBétonToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CaractéristiquesDeLacierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuSol As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SécuritéAuSéismeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrédimensionnementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VérificationAciersImposésToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCalcul As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoteDeCalculToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DessinCoffrageFerraillageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MétréToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalculatriceWindowsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CombinaisonsAciersHAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalculetteBAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AProposDeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RésuméDesDispositionsConstructivesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ConfigurationDeLimprimanteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImpressionDuDessinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DispositionsGéométriquesEtSuperstructuresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuHypoGeneral As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NomenclatureTreillisSoudésToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
