Partial Class FrmHypo
    Inherits System.Windows.Forms.Form

#Region " Code généré par le Concepteur Windows Form "

    'La méthode substituée par un formulaire pour nettoyer la liste des composants.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Textnom As System.Windows.Forms.TextBox
    Friend WithEvents TextnomAffaire As System.Windows.Forms.TextBox
    Friend WithEvents Textingenieur As System.Windows.Forms.TextBox
    Friend WithEvents RbtnChoix1 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnChoix2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnChoix3 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnChoix4 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnChoix5 As System.Windows.Forms.RadioButton
    Friend WithEvents Texta2 As System.Windows.Forms.TextBox
    Friend WithEvents Texta3 As System.Windows.Forms.TextBox
    Friend WithEvents Texta4 As System.Windows.Forms.TextBox
    Friend WithEvents Texta5 As System.Windows.Forms.TextBox
    Friend WithEvents TextB4 As System.Windows.Forms.TextBox
    Friend WithEvents TextB5 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextH As System.Windows.Forms.TextBox
    Friend WithEvents Textnsem As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnMur As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnSemel As System.Windows.Forms.RadioButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Texta7 As System.Windows.Forms.TextBox
    Friend WithEvents TextB7 As System.Windows.Forms.TextBox
    Friend WithEvents TextB6 As System.Windows.Forms.TextBox
    Friend WithEvents Texta6 As System.Windows.Forms.TextBox
    Friend WithEvents RbtnChoix7 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnChoix6 As System.Windows.Forms.RadioButton
    Friend WithEvents chkHAHaut As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents chkCCTG62 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDTU1312 As System.Windows.Forms.CheckBox
    Friend WithEvents BtnAnnul As System.Windows.Forms.Button
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnAvecCoff As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnSansCoff As System.Windows.Forms.RadioButton
    Friend WithEvents CBoxSemelle As System.Windows.Forms.ComboBox
    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmHypo))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextnomAffaire = New System.Windows.Forms.TextBox
        Me.Textingenieur = New System.Windows.Forms.TextBox
        Me.Textnom = New System.Windows.Forms.TextBox
        Me.Textnsem = New System.Windows.Forms.TextBox
        Me.RbtnChoix1 = New System.Windows.Forms.RadioButton
        Me.RbtnChoix2 = New System.Windows.Forms.RadioButton
        Me.RbtnChoix3 = New System.Windows.Forms.RadioButton
        Me.RbtnChoix4 = New System.Windows.Forms.RadioButton
        Me.RbtnChoix5 = New System.Windows.Forms.RadioButton
        Me.RbtnChoix7 = New System.Windows.Forms.RadioButton
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Texta2 = New System.Windows.Forms.TextBox
        Me.Texta3 = New System.Windows.Forms.TextBox
        Me.Texta4 = New System.Windows.Forms.TextBox
        Me.Texta5 = New System.Windows.Forms.TextBox
        Me.Texta7 = New System.Windows.Forms.TextBox
        Me.TextB4 = New System.Windows.Forms.TextBox
        Me.TextB5 = New System.Windows.Forms.TextBox
        Me.TextB7 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextH = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RbtnSemel = New System.Windows.Forms.RadioButton
        Me.RbtnMur = New System.Windows.Forms.RadioButton
        Me.TextB6 = New System.Windows.Forms.TextBox
        Me.Texta6 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.RbtnChoix6 = New System.Windows.Forms.RadioButton
        Me.Label10 = New System.Windows.Forms.Label
        Me.chkHAHaut = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkCCTG62 = New System.Windows.Forms.CheckBox
        Me.chkDTU1312 = New System.Windows.Forms.CheckBox
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.CBoxSemelle = New System.Windows.Forms.ComboBox
        Me.BtnAnnul = New System.Windows.Forms.Button
        Me.BtnOK = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.RbtnAvecCoff = New System.Windows.Forms.RadioButton
        Me.RbtnSansCoff = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(131, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Identification de la semelle"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Nom de l'affaire :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(485, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Projeteur :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 98)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(130, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Choix du type de semelle :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(381, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(159, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Nombre de semelles identiques :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(12, 272)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(264, 15)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Choix du mode de calcul de la semelle :"
        '
        'TextnomAffaire
        '
        Me.TextnomAffaire.Location = New System.Drawing.Point(152, 12)
        Me.TextnomAffaire.Name = "TextnomAffaire"
        Me.TextnomAffaire.Size = New System.Drawing.Size(213, 20)
        Me.TextnomAffaire.TabIndex = 13
        Me.TextnomAffaire.Text = "TextBox1"
        '
        'Textingenieur
        '
        Me.Textingenieur.Location = New System.Drawing.Point(546, 12)
        Me.Textingenieur.Name = "Textingenieur"
        Me.Textingenieur.Size = New System.Drawing.Size(213, 20)
        Me.Textingenieur.TabIndex = 14
        Me.Textingenieur.Text = "TextBox2"
        '
        'Textnom
        '
        Me.Textnom.Location = New System.Drawing.Point(152, 54)
        Me.Textnom.Name = "Textnom"
        Me.Textnom.Size = New System.Drawing.Size(213, 20)
        Me.Textnom.TabIndex = 15
        Me.Textnom.Text = "TextBox3"
        '
        'Textnsem
        '
        Me.Textnsem.Location = New System.Drawing.Point(546, 54)
        Me.Textnsem.Name = "Textnsem"
        Me.Textnsem.Size = New System.Drawing.Size(213, 20)
        Me.Textnsem.TabIndex = 16
        Me.Textnsem.Text = "TextBox4"
        '
        'RbtnChoix1
        '
        Me.RbtnChoix1.AutoSize = True
        Me.RbtnChoix1.Location = New System.Drawing.Point(15, 290)
        Me.RbtnChoix1.Name = "RbtnChoix1"
        Me.RbtnChoix1.Size = New System.Drawing.Size(142, 17)
        Me.RbtnChoix1.TabIndex = 21
        Me.RbtnChoix1.Text = "Côte A libre . Côte B libre"
        '
        'RbtnChoix2
        '
        Me.RbtnChoix2.AutoSize = True
        Me.RbtnChoix2.Location = New System.Drawing.Point(15, 313)
        Me.RbtnChoix2.Name = "RbtnChoix2"
        Me.RbtnChoix2.Size = New System.Drawing.Size(124, 17)
        Me.RbtnChoix2.TabIndex = 22
        Me.RbtnChoix2.Text = "Côte A limitée (cm) = "
        '
        'RbtnChoix3
        '
        Me.RbtnChoix3.AutoSize = True
        Me.RbtnChoix3.Location = New System.Drawing.Point(15, 336)
        Me.RbtnChoix3.Name = "RbtnChoix3"
        Me.RbtnChoix3.Size = New System.Drawing.Size(131, 17)
        Me.RbtnChoix3.TabIndex = 23
        Me.RbtnChoix3.Text = "Côte A imposée (cm) ="
        '
        'RbtnChoix4
        '
        Me.RbtnChoix4.AutoSize = True
        Me.RbtnChoix4.Location = New System.Drawing.Point(15, 359)
        Me.RbtnChoix4.Name = "RbtnChoix4"
        Me.RbtnChoix4.Size = New System.Drawing.Size(121, 17)
        Me.RbtnChoix4.TabIndex = 24
        Me.RbtnChoix4.Text = "Côte A limitée (cm) ="
        '
        'RbtnChoix5
        '
        Me.RbtnChoix5.AutoSize = True
        Me.RbtnChoix5.Location = New System.Drawing.Point(15, 382)
        Me.RbtnChoix5.Name = "RbtnChoix5"
        Me.RbtnChoix5.Size = New System.Drawing.Size(131, 17)
        Me.RbtnChoix5.TabIndex = 25
        Me.RbtnChoix5.Text = "Côte A imposée (cm) ="
        '
        'RbtnChoix7
        '
        Me.RbtnChoix7.AutoSize = True
        Me.RbtnChoix7.Location = New System.Drawing.Point(15, 428)
        Me.RbtnChoix7.Name = "RbtnChoix7"
        Me.RbtnChoix7.Size = New System.Drawing.Size(131, 17)
        Me.RbtnChoix7.TabIndex = 26
        Me.RbtnChoix7.Text = "Côte A imposée (cm) ="
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(240, 315)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(61, 13)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "Côte B libre"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(240, 338)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(61, 13)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "Côte B libre"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(240, 361)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(103, 13)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "Côte B limitée (cm) ="
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(240, 384)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(103, 13)
        Me.Label15.TabIndex = 30
        Me.Label15.Text = "Côte B limitée (cm) ="
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(240, 430)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(113, 13)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "Côte B imposée (cm) ="
        '
        'Texta2
        '
        Me.Texta2.Location = New System.Drawing.Point(152, 312)
        Me.Texta2.Name = "Texta2"
        Me.Texta2.Size = New System.Drawing.Size(54, 20)
        Me.Texta2.TabIndex = 32
        Me.Texta2.Text = "TextBox9"
        '
        'Texta3
        '
        Me.Texta3.Location = New System.Drawing.Point(152, 335)
        Me.Texta3.Name = "Texta3"
        Me.Texta3.Size = New System.Drawing.Size(54, 20)
        Me.Texta3.TabIndex = 33
        Me.Texta3.Text = "TextBox10"
        '
        'Texta4
        '
        Me.Texta4.Location = New System.Drawing.Point(152, 358)
        Me.Texta4.Name = "Texta4"
        Me.Texta4.Size = New System.Drawing.Size(54, 20)
        Me.Texta4.TabIndex = 34
        Me.Texta4.Text = "TextBox11"
        '
        'Texta5
        '
        Me.Texta5.Location = New System.Drawing.Point(152, 381)
        Me.Texta5.Name = "Texta5"
        Me.Texta5.Size = New System.Drawing.Size(54, 20)
        Me.Texta5.TabIndex = 35
        Me.Texta5.Text = "TextBox12"
        '
        'Texta7
        '
        Me.Texta7.Location = New System.Drawing.Point(152, 427)
        Me.Texta7.Name = "Texta7"
        Me.Texta7.Size = New System.Drawing.Size(54, 20)
        Me.Texta7.TabIndex = 36
        Me.Texta7.Text = "TextBox13"
        '
        'TextB4
        '
        Me.TextB4.Location = New System.Drawing.Point(359, 358)
        Me.TextB4.Name = "TextB4"
        Me.TextB4.Size = New System.Drawing.Size(54, 20)
        Me.TextB4.TabIndex = 37
        Me.TextB4.Text = "TextBox14"
        '
        'TextB5
        '
        Me.TextB5.Location = New System.Drawing.Point(359, 381)
        Me.TextB5.Name = "TextB5"
        Me.TextB5.Size = New System.Drawing.Size(54, 20)
        Me.TextB5.TabIndex = 38
        Me.TextB5.Text = "TextBox15"
        '
        'TextB7
        '
        Me.TextB7.Location = New System.Drawing.Point(359, 427)
        Me.TextB7.Name = "TextB7"
        Me.TextB7.Size = New System.Drawing.Size(54, 20)
        Me.TextB7.TabIndex = 39
        Me.TextB7.Text = "TextBox16"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(440, 432)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 13)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "Côte h imposée (cm) ="
        '
        'TextH
        '
        Me.TextH.Location = New System.Drawing.Point(558, 429)
        Me.TextH.Name = "TextH"
        Me.TextH.Size = New System.Drawing.Size(53, 20)
        Me.TextH.TabIndex = 40
        Me.TextH.Text = "TextBox16"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(440, 315)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "Côte h libre"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(440, 338)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 44
        Me.Label8.Text = "Côte h libre"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(440, 361)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 13)
        Me.Label9.TabIndex = 45
        Me.Label9.Text = "Côte h libre"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(440, 384)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(60, 13)
        Me.Label17.TabIndex = 46
        Me.Label17.Text = "Côte h libre"
        '
        'GroupBox1
        '
        Me.GroupBox1.AutoSize = True
        Me.GroupBox1.Controls.Add(Me.RbtnSemel)
        Me.GroupBox1.Controls.Add(Me.RbtnMur)
        Me.GroupBox1.Location = New System.Drawing.Point(484, 92)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(328, 57)
        Me.GroupBox1.TabIndex = 47
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dispositions du chainage :"
        '
        'RbtnSemel
        '
        Me.RbtnSemel.AutoSize = True
        Me.RbtnSemel.Location = New System.Drawing.Point(177, 21)
        Me.RbtnSemel.Name = "RbtnSemel"
        Me.RbtnSemel.Size = New System.Drawing.Size(145, 17)
        Me.RbtnSemel.TabIndex = 1
        Me.RbtnSemel.Text = "Chainage dans la semelle"
        '
        'RbtnMur
        '
        Me.RbtnMur.AutoSize = True
        Me.RbtnMur.Location = New System.Drawing.Point(6, 21)
        Me.RbtnMur.Name = "RbtnMur"
        Me.RbtnMur.Size = New System.Drawing.Size(167, 17)
        Me.RbtnMur.TabIndex = 0
        Me.RbtnMur.Text = "Chainage dans le voile ou mur"
        '
        'TextB6
        '
        Me.TextB6.Location = New System.Drawing.Point(359, 404)
        Me.TextB6.Name = "TextB6"
        Me.TextB6.Size = New System.Drawing.Size(54, 20)
        Me.TextB6.TabIndex = 51
        Me.TextB6.Text = "TextBox16"
        '
        'Texta6
        '
        Me.Texta6.Location = New System.Drawing.Point(152, 404)
        Me.Texta6.Name = "Texta6"
        Me.Texta6.Size = New System.Drawing.Size(54, 20)
        Me.Texta6.TabIndex = 50
        Me.Texta6.Text = "TextBox13"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(240, 407)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(113, 13)
        Me.Label18.TabIndex = 49
        Me.Label18.Text = "Côte B imposée (cm) ="
        '
        'RbtnChoix6
        '
        Me.RbtnChoix6.AutoSize = True
        Me.RbtnChoix6.Location = New System.Drawing.Point(15, 405)
        Me.RbtnChoix6.Name = "RbtnChoix6"
        Me.RbtnChoix6.Size = New System.Drawing.Size(131, 17)
        Me.RbtnChoix6.TabIndex = 48
        Me.RbtnChoix6.Text = "Côte A imposée (cm) ="
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(440, 407)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 13)
        Me.Label10.TabIndex = 52
        Me.Label10.Text = "Côte h libre"
        '
        'chkHAHaut
        '
        Me.chkHAHaut.AutoSize = True
        Me.chkHAHaut.Location = New System.Drawing.Point(15, 132)
        Me.chkHAHaut.Name = "chkHAHaut"
        Me.chkHAHaut.Size = New System.Drawing.Size(445, 17)
        Me.chkHAHaut.TabIndex = 53
        Me.chkHAHaut.Text = "Autorisation d'un ferraillage en partie haute de la semelle si la reprise des mome" & _
            "nts l'exige."
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkCCTG62)
        Me.GroupBox2.Controls.Add(Me.chkDTU1312)
        Me.GroupBox2.Controls.Add(Me.RadioButton1)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 209)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(594, 60)
        Me.GroupBox2.TabIndex = 56
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Règlement de calcul utilisé :"
        '
        'chkCCTG62
        '
        Me.chkCCTG62.AutoSize = True
        Me.chkCCTG62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCCTG62.Location = New System.Drawing.Point(330, 25)
        Me.chkCCTG62.Name = "chkCCTG62"
        Me.chkCCTG62.Size = New System.Drawing.Size(247, 17)
        Me.chkCCTG62.TabIndex = 57
        Me.chkCCTG62.Text = "Conformité du calcul au fascicule 62 du CCTG."
        '
        'chkDTU1312
        '
        Me.chkDTU1312.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDTU1312.Location = New System.Drawing.Point(118, 25)
        Me.chkDTU1312.Name = "chkDTU1312"
        Me.chkDTU1312.Size = New System.Drawing.Size(240, 16)
        Me.chkDTU1312.TabIndex = 56
        Me.chkDTU1312.Text = "Conformité du calcul au DTU 13.12"
        '
        'RadioButton1
        '
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(24, 24)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(160, 16)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "BAEL 99"
        '
        'CBoxSemelle
        '
        Me.CBoxSemelle.Items.AddRange(New Object() {"Semelle rectangulaire sous poteau rectangulaire", "Semelle armée filante sous mur", "Semelle non armée filante sous mur"})
        Me.CBoxSemelle.Location = New System.Drawing.Point(152, 95)
        Me.CBoxSemelle.Name = "CBoxSemelle"
        Me.CBoxSemelle.Size = New System.Drawing.Size(272, 21)
        Me.CBoxSemelle.TabIndex = 57
        '
        'BtnAnnul
        '
        Me.BtnAnnul.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnul.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAnnul.Location = New System.Drawing.Point(665, 420)
        Me.BtnAnnul.Name = "BtnAnnul"
        Me.BtnAnnul.Size = New System.Drawing.Size(147, 27)
        Me.BtnAnnul.TabIndex = 96
        Me.BtnAnnul.Text = "Annuler"
        '
        'BtnOK
        '
        Me.BtnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOK.Location = New System.Drawing.Point(665, 381)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(146, 27)
        Me.BtnOK.TabIndex = 95
        Me.BtnOK.Text = "OK"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RbtnSansCoff)
        Me.GroupBox3.Controls.Add(Me.RbtnAvecCoff)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 155)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(594, 48)
        Me.GroupBox3.TabIndex = 97
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Coffrage de la semelle :"
        '
        'RbtnAvecCoff
        '
        Me.RbtnAvecCoff.AutoSize = True
        Me.RbtnAvecCoff.Checked = True
        Me.RbtnAvecCoff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtnAvecCoff.Location = New System.Drawing.Point(95, 24)
        Me.RbtnAvecCoff.Name = "RbtnAvecCoff"
        Me.RbtnAvecCoff.Size = New System.Drawing.Size(123, 17)
        Me.RbtnAvecCoff.TabIndex = 0
        Me.RbtnAvecCoff.Text = "Avec coffrage latéral"
        '
        'RbtnSansCoff
        '
        Me.RbtnSansCoff.AutoSize = True
        Me.RbtnSansCoff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbtnSansCoff.Location = New System.Drawing.Point(302, 24)
        Me.RbtnSansCoff.Name = "RbtnSansCoff"
        Me.RbtnSansCoff.Size = New System.Drawing.Size(198, 17)
        Me.RbtnSansCoff.TabIndex = 1
        Me.RbtnSansCoff.Text = "Sans coffrage latéral (à pleine fouille)"
        '
        'FrmHypo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnAnnul
        Me.ClientSize = New System.Drawing.Size(824, 460)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.BtnAnnul)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.CBoxSemelle)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.chkHAHaut)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TextB6)
        Me.Controls.Add(Me.Texta6)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.RbtnChoix6)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextH)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextB7)
        Me.Controls.Add(Me.TextB5)
        Me.Controls.Add(Me.TextB4)
        Me.Controls.Add(Me.Texta7)
        Me.Controls.Add(Me.Texta5)
        Me.Controls.Add(Me.Texta4)
        Me.Controls.Add(Me.Texta3)
        Me.Controls.Add(Me.Texta2)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.RbtnChoix7)
        Me.Controls.Add(Me.RbtnChoix5)
        Me.Controls.Add(Me.RbtnChoix4)
        Me.Controls.Add(Me.RbtnChoix3)
        Me.Controls.Add(Me.RbtnChoix2)
        Me.Controls.Add(Me.RbtnChoix1)
        Me.Controls.Add(Me.Textnsem)
        Me.Controls.Add(Me.Textnom)
        Me.Controls.Add(Me.Textingenieur)
        Me.Controls.Add(Me.TextnomAffaire)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmHypo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hypothèses générales"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
