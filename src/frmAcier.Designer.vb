<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAcier
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAcier))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RbtnDiamCCTG = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RbtnNormal = New System.Windows.Forms.RadioButton
        Me.Rbtn60 = New System.Windows.Forms.RadioButton
        Me.Rbtn45 = New System.Windows.Forms.RadioButton
        Me.RbtnEquerre = New System.Windows.Forms.RadioButton
        Me.TextFe = New System.Windows.Forms.TextBox
        Me.TextGs = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.RbtnHA = New System.Windows.Forms.RadioButton
        Me.RbtnTS = New System.Windows.Forms.RadioButton
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Textespmin = New System.Windows.Forms.TextBox
        Me.TextespMax = New System.Windows.Forms.TextBox
        Me.chkCrochet = New System.Windows.Forms.CheckBox
        Me.chk2TS = New System.Windows.Forms.CheckBox
        Me.BtnOK = New System.Windows.Forms.Button
        Me.BtnAnnul = New System.Windows.Forms.Button
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(189, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Caractéristiques des aciers :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(27, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(179, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Limite élastique de l'acier   fe (MPa) :"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("GreekC", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(300, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "g"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(313, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(180, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "s  (combinaison ELU fondamentale) :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(20, 97)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(181, 15)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Dispositions constructives :"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(26, 165)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(82, 58)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(154, 269)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(82, 58)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 8
        Me.PictureBox4.TabStop = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(154, 237)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 27)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Crochet normal (ou Considere)"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(154, 148)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 14)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Ancrage à 45°"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(26, 245)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 14)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Ancrage à 60°"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(27, 148)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(94, 14)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Retour d'équerre"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(27, 118)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(309, 13)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "Crochets des cadres : angle de 135° avec retour de 10 diamètre"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(345, 118)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(353, 13)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "Crochets des étriers et épingles : angle de 180° avec retour de 5 diamètre"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RbtnDiamCCTG)
        Me.GroupBox1.Location = New System.Drawing.Point(522, 263)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(181, 49)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Rayon du mandrin de cintrage  :"
        '
        'RbtnDiamCCTG
        '
        Me.RbtnDiamCCTG.Checked = True
        Me.RbtnDiamCCTG.Location = New System.Drawing.Point(7, 21)
        Me.RbtnDiamCCTG.Name = "RbtnDiamCCTG"
        Me.RbtnDiamCCTG.Size = New System.Drawing.Size(161, 22)
        Me.RbtnDiamCCTG.TabIndex = 0
        Me.RbtnDiamCCTG.TabStop = True
        Me.RbtnDiamCCTG.Text = "Diamètre suivant CCTG 65"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RbtnNormal)
        Me.GroupBox2.Controls.Add(Me.Rbtn60)
        Me.GroupBox2.Controls.Add(Me.Rbtn45)
        Me.GroupBox2.Controls.Add(Me.RbtnEquerre)
        Me.GroupBox2.Location = New System.Drawing.Point(280, 173)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(213, 139)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Ancrages des barres :"
        '
        'RbtnNormal
        '
        Me.RbtnNormal.Location = New System.Drawing.Point(13, 104)
        Me.RbtnNormal.Name = "RbtnNormal"
        Me.RbtnNormal.Size = New System.Drawing.Size(187, 21)
        Me.RbtnNormal.TabIndex = 3
        Me.RbtnNormal.Text = "Crochet normal (angle=180°)"
        '
        'Rbtn60
        '
        Me.Rbtn60.Location = New System.Drawing.Point(13, 76)
        Me.Rbtn60.Name = "Rbtn60"
        Me.Rbtn60.Size = New System.Drawing.Size(171, 20)
        Me.Rbtn60.TabIndex = 2
        Me.Rbtn60.Text = "Ancrage à 60° (angle=120°)"
        '
        'Rbtn45
        '
        Me.Rbtn45.Location = New System.Drawing.Point(13, 49)
        Me.Rbtn45.Name = "Rbtn45"
        Me.Rbtn45.Size = New System.Drawing.Size(179, 23)
        Me.Rbtn45.TabIndex = 1
        Me.Rbtn45.Text = "Ancrage à 45° (angle=135°)"
        '
        'RbtnEquerre
        '
        Me.RbtnEquerre.Location = New System.Drawing.Point(13, 21)
        Me.RbtnEquerre.Name = "RbtnEquerre"
        Me.RbtnEquerre.Size = New System.Drawing.Size(171, 21)
        Me.RbtnEquerre.TabIndex = 0
        Me.RbtnEquerre.Text = "Retour d'équerre (angle=90°)"
        '
        'TextFe
        '
        Me.TextFe.Location = New System.Drawing.Point(212, 52)
        Me.TextFe.Name = "TextFe"
        Me.TextFe.Size = New System.Drawing.Size(50, 20)
        Me.TextFe.TabIndex = 1
        '
        'TextGs
        '
        Me.TextGs.Location = New System.Drawing.Point(499, 52)
        Me.TextGs.Name = "TextGs"
        Me.TextGs.Size = New System.Drawing.Size(50, 20)
        Me.TextGs.TabIndex = 2
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RbtnHA)
        Me.GroupBox3.Controls.Add(Me.RbtnTS)
        Me.GroupBox3.Location = New System.Drawing.Point(522, 173)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(181, 69)
        Me.GroupBox3.TabIndex = 17
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Armatures utilisées :"
        '
        'RbtnHA
        '
        Me.RbtnHA.Location = New System.Drawing.Point(7, 42)
        Me.RbtnHA.Name = "RbtnHA"
        Me.RbtnHA.Size = New System.Drawing.Size(133, 20)
        Me.RbtnHA.TabIndex = 1
        Me.RbtnHA.Text = "Barres HA"
        '
        'RbtnTS
        '
        Me.RbtnTS.Location = New System.Drawing.Point(7, 21)
        Me.RbtnTS.Name = "RbtnTS"
        Me.RbtnTS.Size = New System.Drawing.Size(133, 21)
        Me.RbtnTS.TabIndex = 0
        Me.RbtnTS.Text = "Treillis soudés"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(21, 349)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(235, 13)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "Espacement mininmun entre barres d'acier (cm) :"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(394, 349)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(234, 13)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "Espacement maximum entre barres d'acier (cm) :"
        '
        'Textespmin
        '
        Me.Textespmin.Location = New System.Drawing.Point(262, 346)
        Me.Textespmin.Name = "Textespmin"
        Me.Textespmin.Size = New System.Drawing.Size(50, 20)
        Me.Textespmin.TabIndex = 20
        '
        'TextespMax
        '
        Me.TextespMax.Location = New System.Drawing.Point(634, 346)
        Me.TextespMax.Name = "TextespMax"
        Me.TextespMax.Size = New System.Drawing.Size(50, 20)
        Me.TextespMax.TabIndex = 21
        '
        'chkCrochet
        '
        Me.chkCrochet.AutoSize = True
        Me.chkCrochet.Location = New System.Drawing.Point(66, 381)
        Me.chkCrochet.Name = "chkCrochet"
        Me.chkCrochet.Size = New System.Drawing.Size(222, 17)
        Me.chkCrochet.TabIndex = 22
        Me.chkCrochet.Text = "Autorise les crochets sur les treillis soudés"
        '
        'chk2TS
        '
        Me.chk2TS.AutoSize = True
        Me.chk2TS.Location = New System.Drawing.Point(362, 381)
        Me.chk2TS.Name = "chk2TS"
        Me.chk2TS.Size = New System.Drawing.Size(246, 17)
        Me.chk2TS.TabIndex = 23
        Me.chk2TS.Text = "Autorise jusqu'à deux lits pour les treillis soudés"
        '
        'BtnOK
        '
        Me.BtnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOK.Location = New System.Drawing.Point(128, 432)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(146, 28)
        Me.BtnOK.TabIndex = 24
        Me.BtnOK.Text = "OK"
        '
        'BtnAnnul
        '
        Me.BtnAnnul.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAnnul.Location = New System.Drawing.Point(416, 432)
        Me.BtnAnnul.Name = "BtnAnnul"
        Me.BtnAnnul.Size = New System.Drawing.Size(147, 28)
        Me.BtnAnnul.TabIndex = 25
        Me.BtnAnnul.Text = "Annuler"
        '
        'PictureBox5
        '
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(146, 165)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(100, 61)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 26
        Me.PictureBox5.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(26, 269)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(85, 57)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 27
        Me.PictureBox2.TabStop = False
        '
        'frmAcier
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(719, 470)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.BtnAnnul)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.chk2TS)
        Me.Controls.Add(Me.chkCrochet)
        Me.Controls.Add(Me.TextespMax)
        Me.Controls.Add(Me.Textespmin)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.TextGs)
        Me.Controls.Add(Me.TextFe)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmAcier"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Caractéristiques des aciers "
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextFe As System.Windows.Forms.TextBox
    Friend WithEvents TextGs As System.Windows.Forms.TextBox
    Friend WithEvents RbtnDiamCCTG As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnNormal As System.Windows.Forms.RadioButton
    Friend WithEvents Rbtn60 As System.Windows.Forms.RadioButton
    Friend WithEvents Rbtn45 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnEquerre As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnTS As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnHA As System.Windows.Forms.RadioButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Textespmin As System.Windows.Forms.TextBox
    Friend WithEvents TextespMax As System.Windows.Forms.TextBox
    Friend WithEvents chkCrochet As System.Windows.Forms.CheckBox
    Friend WithEvents chk2TS As System.Windows.Forms.CheckBox
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents BtnAnnul As System.Windows.Forms.Button
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
End Class
