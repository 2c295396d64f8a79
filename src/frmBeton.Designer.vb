<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBeton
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextFc As System.Windows.Forms.TextBox
    Friend WithEvents TextCg As System.Windows.Forms.TextBox
    Friend WithEvents TextEyb As System.Windows.Forms.TextBox
    Friend WithEvents TextGb As System.Windows.Forms.TextBox
    Friend WithEvents TextEnr As System.Windows.Forms.TextBox
    Friend WithEvents RbtnAutre As System.Windows.Forms.RadioButton
    Friend WithEvents Rbtn3cm As System.Windows.Forms.RadioButton
    Friend WithEvents Rbtn5cm As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnTresprej As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnPrej As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnPeuprej As System.Windows.Forms.RadioButton
    Friend WithEvents BtnAnnul As System.Windows.Forms.Button
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextDSB As System.Windows.Forms.TextBox
    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBeton))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TextEnr = New System.Windows.Forms.TextBox
        Me.RbtnAutre = New System.Windows.Forms.RadioButton
        Me.Rbtn3cm = New System.Windows.Forms.RadioButton
        Me.Rbtn5cm = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RbtnTresprej = New System.Windows.Forms.RadioButton
        Me.RbtnPrej = New System.Windows.Forms.RadioButton
        Me.RbtnPeuprej = New System.Windows.Forms.RadioButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextFc = New System.Windows.Forms.TextBox
        Me.TextCg = New System.Windows.Forms.TextBox
        Me.TextEyb = New System.Windows.Forms.TextBox
        Me.TextGb = New System.Windows.Forms.TextBox
        Me.BtnAnnul = New System.Windows.Forms.Button
        Me.BtnOK = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextDSB = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Textdeb = New System.Windows.Forms.TextBox
        Me.Textep = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(179, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(211, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Contrainte caractéristique à 28 jour  (MPa) :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(378, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Plus grande dimension du granulat utilisé dans la confection du béton Cg (cm) :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(224, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(166, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Module d'Young du beton (MPa) :"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 159)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(246, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "µ=0.4   coefficient de frottement acier sur béton"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextEnr)
        Me.GroupBox1.Controls.Add(Me.RbtnAutre)
        Me.GroupBox1.Controls.Add(Me.Rbtn3cm)
        Me.GroupBox1.Controls.Add(Me.Rbtn5cm)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 186)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(246, 118)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Enrobage des aciers :"
        '
        'TextEnr
        '
        Me.TextEnr.Location = New System.Drawing.Point(147, 90)
        Me.TextEnr.Name = "TextEnr"
        Me.TextEnr.Size = New System.Drawing.Size(53, 20)
        Me.TextEnr.TabIndex = 3
        '
        'RbtnAutre
        '
        Me.RbtnAutre.Location = New System.Drawing.Point(13, 90)
        Me.RbtnAutre.Name = "RbtnAutre"
        Me.RbtnAutre.Size = New System.Drawing.Size(131, 20)
        Me.RbtnAutre.TabIndex = 2
        Me.RbtnAutre.Text = "Autre - valeur en cm :"
        '
        'Rbtn3cm
        '
        Me.Rbtn3cm.Location = New System.Drawing.Point(13, 55)
        Me.Rbtn3cm.Name = "Rbtn3cm"
        Me.Rbtn3cm.Size = New System.Drawing.Size(227, 17)
        Me.Rbtn3cm.TabIndex = 1
        Me.Rbtn3cm.Text = "3 cm - Ouvrage exposé aux intempéries"
        '
        'Rbtn5cm
        '
        Me.Rbtn5cm.Location = New System.Drawing.Point(13, 21)
        Me.Rbtn5cm.Name = "Rbtn5cm"
        Me.Rbtn5cm.Size = New System.Drawing.Size(211, 19)
        Me.Rbtn5cm.TabIndex = 0
        Me.Rbtn5cm.Text = "5 cm - Ouvrage exposé aux embruns"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RbtnTresprej)
        Me.GroupBox2.Controls.Add(Me.RbtnPrej)
        Me.GroupBox2.Controls.Add(Me.RbtnPeuprej)
        Me.GroupBox2.Location = New System.Drawing.Point(295, 186)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(180, 117)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Fissuration :"
        '
        'RbtnTresprej
        '
        Me.RbtnTresprej.AutoSize = True
        Me.RbtnTresprej.Location = New System.Drawing.Point(13, 87)
        Me.RbtnTresprej.Name = "RbtnTresprej"
        Me.RbtnTresprej.Size = New System.Drawing.Size(108, 17)
        Me.RbtnTresprej.TabIndex = 2
        Me.RbtnTresprej.Text = "Trés préjudiciable"
        '
        'RbtnPrej
        '
        Me.RbtnPrej.AutoSize = True
        Me.RbtnPrej.Location = New System.Drawing.Point(13, 54)
        Me.RbtnPrej.Name = "RbtnPrej"
        Me.RbtnPrej.Size = New System.Drawing.Size(85, 17)
        Me.RbtnPrej.TabIndex = 1
        Me.RbtnPrej.Text = "Préjudiciable"
        '
        'RbtnPeuprej
        '
        Me.RbtnPeuprej.AutoSize = True
        Me.RbtnPeuprej.Location = New System.Drawing.Point(13, 21)
        Me.RbtnPeuprej.Name = "RbtnPeuprej"
        Me.RbtnPeuprej.Size = New System.Drawing.Size(106, 17)
        Me.RbtnPeuprej.TabIndex = 0
        Me.RbtnPeuprej.Text = "Peu préjudiciable"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(209, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(181, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "b  (combinaison ELU fondamentale) :"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("GreekC", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(195, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 20)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "g"
        '
        'TextFc
        '
        Me.TextFc.Location = New System.Drawing.Point(396, 6)
        Me.TextFc.Name = "TextFc"
        Me.TextFc.Size = New System.Drawing.Size(60, 20)
        Me.TextFc.TabIndex = 0
        '
        'TextCg
        '
        Me.TextCg.Enabled = False
        Me.TextCg.Location = New System.Drawing.Point(396, 66)
        Me.TextCg.Name = "TextCg"
        Me.TextCg.Size = New System.Drawing.Size(60, 20)
        Me.TextCg.TabIndex = 2
        '
        'TextEyb
        '
        Me.TextEyb.Enabled = False
        Me.TextEyb.Location = New System.Drawing.Point(396, 96)
        Me.TextEyb.Name = "TextEyb"
        Me.TextEyb.Size = New System.Drawing.Size(60, 20)
        Me.TextEyb.TabIndex = 3
        '
        'TextGb
        '
        Me.TextGb.Location = New System.Drawing.Point(396, 36)
        Me.TextGb.Name = "TextGb"
        Me.TextGb.Size = New System.Drawing.Size(60, 20)
        Me.TextGb.TabIndex = 1
        '
        'BtnAnnul
        '
        Me.BtnAnnul.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAnnul.Location = New System.Drawing.Point(303, 408)
        Me.BtnAnnul.Name = "BtnAnnul"
        Me.BtnAnnul.Size = New System.Drawing.Size(147, 28)
        Me.BtnAnnul.TabIndex = 27
        Me.BtnAnnul.Text = "Annuler"
        '
        'BtnOK
        '
        Me.BtnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOK.Location = New System.Drawing.Point(43, 408)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(147, 28)
        Me.BtnOK.TabIndex = 26
        Me.BtnOK.Text = "OK"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(181, 129)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(209, 13)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "Densite du béton  de la semelle (daN/m3) :"
        '
        'TextDSB
        '
        Me.TextDSB.Enabled = False
        Me.TextDSB.Location = New System.Drawing.Point(396, 126)
        Me.TextDSB.Name = "TextDSB"
        Me.TextDSB.Size = New System.Drawing.Size(60, 20)
        Me.TextDSB.TabIndex = 29
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Textdeb)
        Me.GroupBox3.Controls.Add(Me.Textep)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Location = New System.Drawing.Point(15, 310)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(460, 78)
        Me.GroupBox3.TabIndex = 30
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Béton de propreté :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(334, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "L'épaisseur du béton de propreté sous semelle est prise égale à (cm) :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(21, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(323, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Le débord du béton de propreté sous semelle est prise égal à (cm) :"
        '
        'Textdeb
        '
        Me.Textdeb.Location = New System.Drawing.Point(350, 45)
        Me.Textdeb.Name = "Textdeb"
        Me.Textdeb.Size = New System.Drawing.Size(60, 20)
        Me.Textdeb.TabIndex = 4
        '
        'Textep
        '
        Me.Textep.Location = New System.Drawing.Point(350, 23)
        Me.Textep.Name = "Textep"
        Me.Textep.Size = New System.Drawing.Size(60, 20)
        Me.Textep.TabIndex = 3
        '
        'frmBeton
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(492, 448)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.TextDSB)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.BtnAnnul)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.TextGb)
        Me.Controls.Add(Me.TextEyb)
        Me.Controls.Add(Me.TextCg)
        Me.Controls.Add(Me.TextFc)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmBeton"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Caractéristique du béton"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Textdeb As System.Windows.Forms.TextBox
    Friend WithEvents Textep As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label

End Class
