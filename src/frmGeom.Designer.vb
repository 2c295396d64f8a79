<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGeom
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
	Friend WithEvents FramePoteau As System.Windows.Forms.GroupBox
	Friend WithEvents framevoile As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Friend WithEvents chkPoteau As System.Windows.Forms.CheckBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents textexpot As System.Windows.Forms.TextBox
	Friend WithEvents texteypot As System.Windows.Forms.TextBox
	Friend WithEvents textpa As System.Windows.Forms.TextBox
	Friend WithEvents textpb As System.Windows.Forms.TextBox
	Friend WithEvents textha As System.Windows.Forms.TextBox
	Friend WithEvents textnbag As System.Windows.Forms.TextBox
	Friend WithEvents textnbap As System.Windows.Forms.TextBox
	Friend WithEvents ListMur As System.Windows.Forms.ListBox
	Friend WithEvents chkVoileExcentre As System.Windows.Forms.CheckBox
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents Label15 As System.Windows.Forms.Label
	Friend WithEvents Label16 As System.Windows.Forms.Label
	Friend WithEvents Label17 As System.Windows.Forms.Label
	Friend WithEvents TextLvoile As System.Windows.Forms.TextBox
	Friend WithEvents Textex As System.Windows.Forms.TextBox
	Friend WithEvents RbtnAttenteOui As System.Windows.Forms.RadioButton
	Friend WithEvents RbtnAttenteNon As System.Windows.Forms.RadioButton
	Friend WithEvents TextHavoile As System.Windows.Forms.TextBox
	Friend WithEvents Textesp As System.Windows.Forms.TextBox
	Friend WithEvents Textlcsup As System.Windows.Forms.TextBox
	Friend WithEvents Textlcinf As System.Windows.Forms.TextBox
	Friend WithEvents Rbtn2rang As System.Windows.Forms.RadioButton
	Friend WithEvents Rbtn1rang As System.Windows.Forms.RadioButton
	Friend WithEvents BtnAnnul As System.Windows.Forms.Button
	Friend WithEvents BtnOK As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGeom))
		Me.PictureBox1 = New System.Windows.Forms.PictureBox
		Me.PictureBox2 = New System.Windows.Forms.PictureBox
		Me.PictureBox3 = New System.Windows.Forms.PictureBox
		Me.FramePoteau = New System.Windows.Forms.GroupBox
		Me.textnbap = New System.Windows.Forms.TextBox
		Me.textnbag = New System.Windows.Forms.TextBox
		Me.textha = New System.Windows.Forms.TextBox
		Me.textpb = New System.Windows.Forms.TextBox
		Me.textpa = New System.Windows.Forms.TextBox
		Me.texteypot = New System.Windows.Forms.TextBox
		Me.textexpot = New System.Windows.Forms.TextBox
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.chkPoteau = New System.Windows.Forms.CheckBox
		Me.framevoile = New System.Windows.Forms.GroupBox
		Me.Textesp = New System.Windows.Forms.TextBox
		Me.TextHavoile = New System.Windows.Forms.TextBox
		Me.RbtnAttenteNon = New System.Windows.Forms.RadioButton
		Me.RbtnAttenteOui = New System.Windows.Forms.RadioButton
		Me.Textex = New System.Windows.Forms.TextBox
		Me.TextLvoile = New System.Windows.Forms.TextBox
		Me.Label14 = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.chkVoileExcentre = New System.Windows.Forms.CheckBox
		Me.ListMur = New System.Windows.Forms.ListBox
		Me.GroupBox3 = New System.Windows.Forms.GroupBox
		Me.Textlcinf = New System.Windows.Forms.TextBox
		Me.Textlcsup = New System.Windows.Forms.TextBox
		Me.Rbtn2rang = New System.Windows.Forms.RadioButton
		Me.Rbtn1rang = New System.Windows.Forms.RadioButton
		Me.Label17 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.Label15 = New System.Windows.Forms.Label
		Me.BtnAnnul = New System.Windows.Forms.Button
		Me.BtnOK = New System.Windows.Forms.Button
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.FramePoteau.SuspendLayout()
		Me.framevoile.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		Me.SuspendLayout()
		'
		'PictureBox1
		'
		Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
		Me.PictureBox1.Location = New System.Drawing.Point(464, 240)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(356, 98)
		Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.PictureBox1.TabIndex = 0
		Me.PictureBox1.TabStop = False
		'
		'PictureBox2
		'
		Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
		Me.PictureBox2.Location = New System.Drawing.Point(576, 392)
		Me.PictureBox2.Name = "PictureBox2"
		Me.PictureBox2.Size = New System.Drawing.Size(113, 102)
		Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.PictureBox2.TabIndex = 1
		Me.PictureBox2.TabStop = False
		'
		'PictureBox3
		'
		Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
		Me.PictureBox3.Location = New System.Drawing.Point(456, 40)
		Me.PictureBox3.Name = "PictureBox3"
		Me.PictureBox3.Size = New System.Drawing.Size(356, 142)
		Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.PictureBox3.TabIndex = 2
		Me.PictureBox3.TabStop = False
		'
		'FramePoteau
		'
		Me.FramePoteau.Controls.Add(Me.textnbap)
		Me.FramePoteau.Controls.Add(Me.textnbag)
		Me.FramePoteau.Controls.Add(Me.textha)
		Me.FramePoteau.Controls.Add(Me.textpb)
		Me.FramePoteau.Controls.Add(Me.textpa)
		Me.FramePoteau.Controls.Add(Me.texteypot)
		Me.FramePoteau.Controls.Add(Me.textexpot)
		Me.FramePoteau.Controls.Add(Me.Label9)
		Me.FramePoteau.Controls.Add(Me.Label8)
		Me.FramePoteau.Controls.Add(Me.Label7)
		Me.FramePoteau.Controls.Add(Me.Label6)
		Me.FramePoteau.Controls.Add(Me.Label5)
		Me.FramePoteau.Controls.Add(Me.Label4)
		Me.FramePoteau.Controls.Add(Me.Label3)
		Me.FramePoteau.Controls.Add(Me.Label2)
		Me.FramePoteau.Controls.Add(Me.Label1)
		Me.FramePoteau.Controls.Add(Me.chkPoteau)
		Me.FramePoteau.Location = New System.Drawing.Point(16, 16)
		Me.FramePoteau.Name = "FramePoteau"
		Me.FramePoteau.Size = New System.Drawing.Size(408, 192)
		Me.FramePoteau.TabIndex = 3
		Me.FramePoteau.TabStop = False
		Me.FramePoteau.Text = "Poteau :"
		'
		'textnbap
		'
		Me.textnbap.Location = New System.Drawing.Point(304, 149)
		Me.textnbap.Name = "textnbap"
		Me.textnbap.Size = New System.Drawing.Size(50, 20)
		Me.textnbap.TabIndex = 7
		'
		'textnbag
		'
		Me.textnbag.Location = New System.Drawing.Point(187, 150)
		Me.textnbag.Name = "textnbag"
		Me.textnbag.Size = New System.Drawing.Size(50, 20)
		Me.textnbag.TabIndex = 6
		'
		'textha
		'
		Me.textha.Location = New System.Drawing.Point(304, 88)
		Me.textha.Name = "textha"
		Me.textha.Size = New System.Drawing.Size(50, 20)
		Me.textha.TabIndex = 5
		'
		'textpb
		'
		Me.textpb.Location = New System.Drawing.Point(304, 56)
		Me.textpb.Name = "textpb"
		Me.textpb.Size = New System.Drawing.Size(50, 20)
		Me.textpb.TabIndex = 4
		'
		'textpa
		'
		Me.textpa.Location = New System.Drawing.Point(187, 56)
		Me.textpa.Name = "textpa"
		Me.textpa.Size = New System.Drawing.Size(50, 20)
		Me.textpa.TabIndex = 3
		'
		'texteypot
		'
		Me.texteypot.Location = New System.Drawing.Point(304, 28)
		Me.texteypot.Name = "texteypot"
		Me.texteypot.Size = New System.Drawing.Size(50, 20)
		Me.texteypot.TabIndex = 2
		'
		'textexpot
		'
		Me.textexpot.Location = New System.Drawing.Point(187, 28)
		Me.textexpot.Name = "textexpot"
		Me.textexpot.Size = New System.Drawing.Size(50, 20)
		Me.textexpot.TabIndex = 1
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.Location = New System.Drawing.Point(243, 152)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(55, 13)
		Me.Label9.TabIndex = 9
		Me.Label9.Text = "Suivant b:"
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.Location = New System.Drawing.Point(126, 153)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(55, 13)
		Me.Label8.TabIndex = 8
		Me.Label8.Text = "Suivant a:"
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.Location = New System.Drawing.Point(24, 120)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(286, 13)
		Me.Label7.TabIndex = 7
		Me.Label7.Text = "Nombre d'aciers en attente dans la semelle pour le poteau :"
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.Location = New System.Drawing.Point(24, 91)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(233, 13)
		Me.Label6.TabIndex = 6
		Me.Label6.Text = "Diamètre des aciers du poteau en attente (mm) :"
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.Location = New System.Drawing.Point(256, 59)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(42, 13)
		Me.Label5.TabIndex = 5
		Me.Label5.Text = "b (cm) :"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Location = New System.Drawing.Point(139, 59)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(42, 13)
		Me.Label4.TabIndex = 4
		Me.Label4.Text = "a (cm) :"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(24, 59)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(85, 13)
		Me.Label3.TabIndex = 3
		Me.Label3.Text = "Côtes du poteau"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(249, 31)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(49, 13)
		Me.Label2.TabIndex = 2
		Me.Label2.Text = "eY (cm) :"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(132, 31)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(49, 13)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "eX (cm) :"
		'
		'chkPoteau
		'
		Me.chkPoteau.AutoSize = True
		Me.chkPoteau.Location = New System.Drawing.Point(8, 30)
		Me.chkPoteau.Name = "chkPoteau"
		Me.chkPoteau.Size = New System.Drawing.Size(104, 17)
		Me.chkPoteau.TabIndex = 0
		Me.chkPoteau.Text = "Poteau excentré"
		'
		'framevoile
		'
		Me.framevoile.Controls.Add(Me.Textesp)
		Me.framevoile.Controls.Add(Me.TextHavoile)
		Me.framevoile.Controls.Add(Me.RbtnAttenteNon)
		Me.framevoile.Controls.Add(Me.RbtnAttenteOui)
		Me.framevoile.Controls.Add(Me.Textex)
		Me.framevoile.Controls.Add(Me.TextLvoile)
		Me.framevoile.Controls.Add(Me.Label14)
		Me.framevoile.Controls.Add(Me.Label13)
		Me.framevoile.Controls.Add(Me.Label12)
		Me.framevoile.Controls.Add(Me.Label11)
		Me.framevoile.Controls.Add(Me.Label10)
		Me.framevoile.Controls.Add(Me.chkVoileExcentre)
		Me.framevoile.Controls.Add(Me.ListMur)
		Me.framevoile.Controls.Add(Me.GroupBox3)
		Me.framevoile.Location = New System.Drawing.Point(16, 216)
		Me.framevoile.Name = "framevoile"
		Me.framevoile.Size = New System.Drawing.Size(408, 384)
		Me.framevoile.TabIndex = 4
		Me.framevoile.TabStop = False
		Me.framevoile.Text = "Voile ou mur :"
		'
		'Textesp
		'
		Me.Textesp.Location = New System.Drawing.Point(114, 165)
		Me.Textesp.Name = "Textesp"
		Me.Textesp.Size = New System.Drawing.Size(50, 20)
		Me.Textesp.TabIndex = 13
		'
		'TextHavoile
		'
		Me.TextHavoile.Location = New System.Drawing.Point(241, 125)
		Me.TextHavoile.Name = "TextHavoile"
		Me.TextHavoile.Size = New System.Drawing.Size(50, 20)
		Me.TextHavoile.TabIndex = 12
		'
		'RbtnAttenteNon
		'
		Me.RbtnAttenteNon.AutoSize = True
		Me.RbtnAttenteNon.Location = New System.Drawing.Point(174, 94)
		Me.RbtnAttenteNon.Name = "RbtnAttenteNon"
		Me.RbtnAttenteNon.Size = New System.Drawing.Size(45, 17)
		Me.RbtnAttenteNon.TabIndex = 11
		Me.RbtnAttenteNon.Text = "Non"
		'
		'RbtnAttenteOui
		'
		Me.RbtnAttenteOui.AutoSize = True
		Me.RbtnAttenteOui.Location = New System.Drawing.Point(127, 94)
		Me.RbtnAttenteOui.Name = "RbtnAttenteOui"
		Me.RbtnAttenteOui.Size = New System.Drawing.Size(41, 17)
		Me.RbtnAttenteOui.TabIndex = 10
		Me.RbtnAttenteOui.Text = "Oui"
		'
		'Textex
		'
		Me.Textex.Location = New System.Drawing.Point(344, 56)
		Me.Textex.Name = "Textex"
		Me.Textex.Size = New System.Drawing.Size(50, 20)
		Me.Textex.TabIndex = 9
		'
		'TextLvoile
		'
		Me.TextLvoile.Location = New System.Drawing.Point(144, 56)
		Me.TextLvoile.Name = "TextLvoile"
		Me.TextLvoile.Size = New System.Drawing.Size(50, 20)
		Me.TextLvoile.TabIndex = 8
		'
		'Label14
		'
		Me.Label14.AutoSize = True
		Me.Label14.Location = New System.Drawing.Point(13, 168)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(95, 13)
		Me.Label14.TabIndex = 7
		Me.Label14.Text = "Espacement (cm) :"
		'
		'Label13
		'
		Me.Label13.AutoSize = True
		Me.Label13.Location = New System.Drawing.Point(13, 128)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(222, 13)
		Me.Label13.TabIndex = 6
		Me.Label13.Text = "Diamètre des aciers du voile en attente (mm) :"
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.Location = New System.Drawing.Point(13, 96)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(108, 13)
		Me.Label12.TabIndex = 5
		Me.Label12.Text = "Existence d'attentes :"
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.Location = New System.Drawing.Point(223, 59)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(115, 13)
		Me.Label11.TabIndex = 4
		Me.Label11.Text = "Excentrement ex (cm) :"
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.Location = New System.Drawing.Point(13, 59)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(112, 13)
		Me.Label10.TabIndex = 3
		Me.Label10.Text = "Largeur du voile (cm) :"
		'
		'chkVoileExcentre
		'
		Me.chkVoileExcentre.AutoSize = True
		Me.chkVoileExcentre.Location = New System.Drawing.Point(224, 24)
		Me.chkVoileExcentre.Name = "chkVoileExcentre"
		Me.chkVoileExcentre.Size = New System.Drawing.Size(128, 17)
		Me.chkVoileExcentre.TabIndex = 2
		Me.chkVoileExcentre.Text = "Voile ou mur excentré"
		'
		'ListMur
		'
		Me.ListMur.Items.AddRange(New Object() {"Voile en béton armé", "Voile en béton non armé", "Mur en brique", "Mur en moellon"})
		Me.ListMur.Location = New System.Drawing.Point(16, 32)
		Me.ListMur.Name = "ListMur"
		Me.ListMur.Size = New System.Drawing.Size(154, 21)
		Me.ListMur.TabIndex = 1
		'
		'GroupBox3
		'
		Me.GroupBox3.Controls.Add(Me.Textlcinf)
		Me.GroupBox3.Controls.Add(Me.Textlcsup)
		Me.GroupBox3.Controls.Add(Me.Rbtn2rang)
		Me.GroupBox3.Controls.Add(Me.Rbtn1rang)
		Me.GroupBox3.Controls.Add(Me.Label17)
		Me.GroupBox3.Controls.Add(Me.Label16)
		Me.GroupBox3.Controls.Add(Me.Label15)
		Me.GroupBox3.Location = New System.Drawing.Point(8, 200)
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.Size = New System.Drawing.Size(387, 175)
		Me.GroupBox3.TabIndex = 0
		Me.GroupBox3.TabStop = False
		Me.GroupBox3.Text = "Aciers sur :"
		'
		'Textlcinf
		'
		Me.Textlcinf.Location = New System.Drawing.Point(280, 141)
		Me.Textlcinf.Name = "Textlcinf"
		Me.Textlcinf.Size = New System.Drawing.Size(50, 20)
		Me.Textlcinf.TabIndex = 17
		'
		'Textlcsup
		'
		Me.Textlcsup.Location = New System.Drawing.Point(80, 141)
		Me.Textlcsup.Name = "Textlcsup"
		Me.Textlcsup.Size = New System.Drawing.Size(50, 20)
		Me.Textlcsup.TabIndex = 16
		'
		'Rbtn2rang
		'
		Me.Rbtn2rang.AutoSize = True
		Me.Rbtn2rang.Location = New System.Drawing.Point(8, 56)
		Me.Rbtn2rang.Name = "Rbtn2rang"
		Me.Rbtn2rang.Size = New System.Drawing.Size(195, 17)
		Me.Rbtn2rang.TabIndex = 15
		Me.Rbtn2rang.Text = "Sur deux rang (= reprise de moment)"
		'
		'Rbtn1rang
		'
		Me.Rbtn1rang.AutoSize = True
		Me.Rbtn1rang.Location = New System.Drawing.Point(8, 24)
		Me.Rbtn1rang.Name = "Rbtn1rang"
		Me.Rbtn1rang.Size = New System.Drawing.Size(195, 17)
		Me.Rbtn1rang.TabIndex = 14
		Me.Rbtn1rang.Text = "sur un rang (= acier de construction)"
		'
		'Label17
		'
		Me.Label17.AutoSize = True
		Me.Label17.Location = New System.Drawing.Point(224, 144)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(50, 13)
		Me.Label17.TabIndex = 2
		Me.Label17.Text = "lc2 (cm) :"
		'
		'Label16
		'
		Me.Label16.AutoSize = True
		Me.Label16.Location = New System.Drawing.Point(24, 144)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(50, 13)
		Me.Label16.TabIndex = 1
		Me.Label16.Text = "lc1 (cm) :"
		'
		'Label15
		'
		Me.Label15.Location = New System.Drawing.Point(8, 80)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(360, 41)
		Me.Label15.TabIndex = 0
		Me.Label15.Text = "Introduire 0 pour lc1 et lc2 si vous voulez une détermination automatique de ces " & _
		"longueurs par le logiciel (pris égal à 20xdiamètre) sinon précisez les valeurs."
		'
		'BtnAnnul
		'
		Me.BtnAnnul.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.BtnAnnul.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BtnAnnul.Location = New System.Drawing.Point(656, 544)
		Me.BtnAnnul.Name = "BtnAnnul"
		Me.BtnAnnul.Size = New System.Drawing.Size(147, 27)
		Me.BtnAnnul.TabIndex = 94
		Me.BtnAnnul.Text = "Annuler"
		'
		'BtnOK
		'
		Me.BtnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BtnOK.Location = New System.Drawing.Point(480, 544)
		Me.BtnOK.Name = "BtnOK"
		Me.BtnOK.Size = New System.Drawing.Size(146, 27)
		Me.BtnOK.TabIndex = 93
		Me.BtnOK.Text = "OK"
		'
		'frmGeom
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.BtnAnnul
		Me.ClientSize = New System.Drawing.Size(832, 606)
		Me.Controls.Add(Me.BtnAnnul)
		Me.Controls.Add(Me.BtnOK)
		Me.Controls.Add(Me.framevoile)
		Me.Controls.Add(Me.FramePoteau)
		Me.Controls.Add(Me.PictureBox3)
		Me.Controls.Add(Me.PictureBox2)
		Me.Controls.Add(Me.PictureBox1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.Name = "frmGeom"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Géométrie et superstructure"
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
		Me.FramePoteau.ResumeLayout(False)
		Me.FramePoteau.PerformLayout()
		Me.framevoile.ResumeLayout(False)
		Me.framevoile.PerformLayout()
		Me.GroupBox3.ResumeLayout(False)
		Me.GroupBox3.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
