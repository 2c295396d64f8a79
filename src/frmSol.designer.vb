<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSol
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSol))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RbtnNon = New System.Windows.Forms.RadioButton
        Me.RbtnOui = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.BtnOK = New System.Windows.Forms.Button
        Me.BtnAnnul = New System.Windows.Forms.Button
        Me.Textdss = New System.Windows.Forms.TextBox
        Me.Textelu = New System.Windows.Forms.TextBox
        Me.Textels = New System.Windows.Forms.TextBox
        Me.Textq = New System.Windows.Forms.TextBox
        Me.Texthf = New System.Windows.Forms.TextBox
        Me.TextAlpha = New System.Windows.Forms.TextBox
        Me.TextEM = New System.Windows.Forms.TextBox
        Me.TextZ = New System.Windows.Forms.TextBox
        Me.ChkTassement = New System.Windows.Forms.CheckBox
        Me.Nud1 = New System.Windows.Forms.NumericUpDown
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.GroupBox1.SuspendLayout()
        CType(Me.Nud1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(20, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(193, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Densité moyenne du sol (Tonne/m3) : "
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(20, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(273, 14)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Coefficient de pondération pour le poids du sol - ELU :"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(20, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(276, 21)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Coefficient de pondération pour le poids du sol - ELS :"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RbtnNon)
        Me.GroupBox1.Controls.Add(Me.RbtnOui)
        Me.GroupBox1.Location = New System.Drawing.Point(20, 132)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(180, 41)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Semelle en Zone sismique :"
        '
        'RbtnNon
        '
        Me.RbtnNon.Location = New System.Drawing.Point(107, 21)
        Me.RbtnNon.Name = "RbtnNon"
        Me.RbtnNon.Size = New System.Drawing.Size(45, 14)
        Me.RbtnNon.TabIndex = 1
        Me.RbtnNon.Text = "Non"
        '
        'RbtnOui
        '
        Me.RbtnOui.Location = New System.Drawing.Point(13, 21)
        Me.RbtnOui.Name = "RbtnOui"
        Me.RbtnOui.Size = New System.Drawing.Size(40, 14)
        Me.RbtnOui.TabIndex = 0
        Me.RbtnOui.Text = "Oui"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(424, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(300, 14)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Contrainte ELU de calcul du sol suivant DTU 13.12 (MPa) :"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(424, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(214, 14)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Profondeur minimun de la fouille (cm) :"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Georgia", 10.2!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(424, 208)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(146, 21)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Calcul du tassement :"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(424, 224)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(380, 69)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Pour permettre le calcul du tassement, vous devez indiquer les modules pressiométriques jusqu'a la profondeur équivalente 8B (voir figure ci-jointe). Dans le cas contraire, le logiciel fera l'hypothèse que les couches de sols situées en dessous du dernier module entré sont égales à ce dernier. Pour toutes autres informations, se reporter au DTU."
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(432, 328)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(274, 14)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Coefficient réhologique de la première couche de sol :"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(432, 416)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(214, 14)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Module pressiométrique du sol (MPa) :"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(536, 448)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(94, 14)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Profondeur z (m) :"
        '
        'BtnOK
        '
        Me.BtnOK.Location = New System.Drawing.Point(193, 536)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(94, 24)
        Me.BtnOK.TabIndex = 11
        Me.BtnOK.Text = "OK"
        '
        'BtnAnnul
        '
        Me.BtnAnnul.Location = New System.Drawing.Point(512, 536)
        Me.BtnAnnul.Name = "BtnAnnul"
        Me.BtnAnnul.Size = New System.Drawing.Size(87, 24)
        Me.BtnAnnul.TabIndex = 12
        Me.BtnAnnul.Text = "Annuler"
        '
        'Textdss
        '
        Me.Textdss.Location = New System.Drawing.Point(300, 35)
        Me.Textdss.Name = "Textdss"
        Me.Textdss.Size = New System.Drawing.Size(53, 20)
        Me.Textdss.TabIndex = 13
        Me.Textdss.Text = "TextBox1"
        '
        'Textelu
        '
        Me.Textelu.Location = New System.Drawing.Point(300, 62)
        Me.Textelu.Name = "Textelu"
        Me.Textelu.Size = New System.Drawing.Size(53, 20)
        Me.Textelu.TabIndex = 14
        Me.Textelu.Text = "TextBox2"
        '
        'Textels
        '
        Me.Textels.Location = New System.Drawing.Point(300, 90)
        Me.Textels.Name = "Textels"
        Me.Textels.Size = New System.Drawing.Size(53, 20)
        Me.Textels.TabIndex = 15
        Me.Textels.Text = "TextBox3"
        '
        'Textq
        '
        Me.Textq.Location = New System.Drawing.Point(720, 24)
        Me.Textq.Name = "Textq"
        Me.Textq.Size = New System.Drawing.Size(53, 20)
        Me.Textq.TabIndex = 16
        Me.Textq.Text = "TextBox4"
        '
        'Texthf
        '
        Me.Texthf.Location = New System.Drawing.Point(720, 56)
        Me.Texthf.Name = "Texthf"
        Me.Texthf.Size = New System.Drawing.Size(53, 20)
        Me.Texthf.TabIndex = 17
        Me.Texthf.Text = "TextBox5"
        '
        'TextAlpha
        '
        Me.TextAlpha.Location = New System.Drawing.Point(704, 328)
        Me.TextAlpha.Name = "TextAlpha"
        Me.TextAlpha.Size = New System.Drawing.Size(53, 20)
        Me.TextAlpha.TabIndex = 18
        Me.TextAlpha.Text = "TextBox6"
        '
        'TextEM
        '
        Me.TextEM.Location = New System.Drawing.Point(632, 416)
        Me.TextEM.Name = "TextEM"
        Me.TextEM.Size = New System.Drawing.Size(54, 20)
        Me.TextEM.TabIndex = 19
        Me.TextEM.Text = "TextBox7"
        '
        'TextZ
        '
        Me.TextZ.Location = New System.Drawing.Point(632, 440)
        Me.TextZ.Name = "TextZ"
        Me.TextZ.Size = New System.Drawing.Size(54, 20)
        Me.TextZ.TabIndex = 20
        Me.TextZ.Text = "TextBox8"
        '
        'ChkTassement
        '
        Me.ChkTassement.Location = New System.Drawing.Point(432, 304)
        Me.ChkTassement.Name = "ChkTassement"
        Me.ChkTassement.Size = New System.Drawing.Size(127, 14)
        Me.ChkTassement.TabIndex = 21
        Me.ChkTassement.Text = "Calcul du tassement"
        '
        'Nud1
        '
        Me.Nud1.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nud1.Location = New System.Drawing.Point(432, 360)
        Me.Nud1.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.Nud1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Nud1.Name = "Nud1"
        Me.Nud1.Size = New System.Drawing.Size(47, 32)
        Me.Nud1.TabIndex = 22
        Me.Nud1.TabStop = False
        Me.Nud1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(13, 184)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(399, 347)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 23
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(480, 80)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(222, 125)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 24
        Me.PictureBox2.TabStop = False
        '
        'frmSol
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(816, 566)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Nud1)
        Me.Controls.Add(Me.ChkTassement)
        Me.Controls.Add(Me.TextZ)
        Me.Controls.Add(Me.TextEM)
        Me.Controls.Add(Me.TextAlpha)
        Me.Controls.Add(Me.Texthf)
        Me.Controls.Add(Me.Textq)
        Me.Controls.Add(Me.Textels)
        Me.Controls.Add(Me.Textelu)
        Me.Controls.Add(Me.Textdss)
        Me.Controls.Add(Me.BtnAnnul)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSol"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Semelle superficielle Béton Armé  : sol"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.Nud1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ChkTassement As System.Windows.Forms.CheckBox
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents TextAlpha As System.Windows.Forms.TextBox
    Friend WithEvents TextEM As System.Windows.Forms.TextBox
    Friend WithEvents TextZ As System.Windows.Forms.TextBox
    Friend WithEvents Nud1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Textelu As System.Windows.Forms.TextBox
    Friend WithEvents Textels As System.Windows.Forms.TextBox
    Friend WithEvents Textq As System.Windows.Forms.TextBox
    Friend WithEvents Texthf As System.Windows.Forms.TextBox
    Friend WithEvents RbtnNon As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnOui As System.Windows.Forms.RadioButton
    Friend WithEvents Textdss As System.Windows.Forms.TextBox
    Friend WithEvents BtnAnnul As System.Windows.Forms.Button
End Class
