<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCharge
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Nud1 = New System.Windows.Forms.NumericUpDown
        Me.LabelN = New System.Windows.Forms.Label
        Me.LabelMx = New System.Windows.Forms.Label
        Me.LabelMy = New System.Windows.Forms.Label
        Me.LabelHx = New System.Windows.Forms.Label
        Me.LabelHy = New System.Windows.Forms.Label
        Me.LabelELU = New System.Windows.Forms.Label
        Me.TextN1 = New System.Windows.Forms.TextBox
        Me.TextMx1 = New System.Windows.Forms.TextBox
        Me.TextMy1 = New System.Windows.Forms.TextBox
        Me.TextHx1 = New System.Windows.Forms.TextBox
        Me.TextHy1 = New System.Windows.Forms.TextBox
        Me.ChkELU = New System.Windows.Forms.CheckBox
        Me.LabelELS = New System.Windows.Forms.Label
        Me.TextN2 = New System.Windows.Forms.TextBox
        Me.TextMx2 = New System.Windows.Forms.TextBox
        Me.TextMy2 = New System.Windows.Forms.TextBox
        Me.TextHx2 = New System.Windows.Forms.TextBox
        Me.TextHy2 = New System.Windows.Forms.TextBox
        Me.ChkELS = New System.Windows.Forms.CheckBox
        Me.BtnOK = New System.Windows.Forms.Button
        Me.BtnAnnul = New System.Windows.Forms.Button
        CType(Me.Nud1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(20, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Combinaison n° :"
        '
        'Nud1
        '
        Me.Nud1.Location = New System.Drawing.Point(130, 18)
        Me.Nud1.Name = "Nud1"
        Me.Nud1.Size = New System.Drawing.Size(40, 20)
        Me.Nud1.TabIndex = 1
        Me.Nud1.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.Nud1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Nud1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LabelN
        '
        Me.LabelN.Location = New System.Drawing.Point(70, 55)
        Me.LabelN.Name = "LabelN"
        Me.LabelN.Size = New System.Drawing.Size(80, 14)
        Me.LabelN.TabIndex = 2
        Me.LabelN.Text = "N (MN)"
        '
        'LabelMx
        '
        Me.LabelMx.Location = New System.Drawing.Point(160, 55)
        Me.LabelMx.Name = "LabelMx"
        Me.LabelMx.Size = New System.Drawing.Size(80, 14)
        Me.LabelMx.TabIndex = 3
        Me.LabelMx.Text = "Mx (MN.m)"
        '
        'LabelMy
        '
        Me.LabelMy.Location = New System.Drawing.Point(250, 55)
        Me.LabelMy.Name = "LabelMy"
        Me.LabelMy.Size = New System.Drawing.Size(80, 14)
        Me.LabelMy.TabIndex = 4
        Me.LabelMy.Text = "My (MN.m)"
        '
        'LabelHx
        '
        Me.LabelHx.Location = New System.Drawing.Point(340, 55)
        Me.LabelHx.Name = "LabelHx"
        Me.LabelHx.Size = New System.Drawing.Size(80, 14)
        Me.LabelHx.TabIndex = 5
        Me.LabelHx.Text = "Hx (MN)"
        '
        'LabelHy
        '
        Me.LabelHy.Location = New System.Drawing.Point(430, 55)
        Me.LabelHy.Name = "LabelHy"
        Me.LabelHy.Size = New System.Drawing.Size(80, 14)
        Me.LabelHy.TabIndex = 6
        Me.LabelHy.Text = "Hy (MN)"
        '
        'LabelELU
        '
        Me.LabelELU.Location = New System.Drawing.Point(20, 83)
        Me.LabelELU.Name = "LabelELU"
        Me.LabelELU.Size = New System.Drawing.Size(45, 14)
        Me.LabelELU.TabIndex = 7
        Me.LabelELU.Text = "ELU :"
        '
        'TextN1
        '
        Me.TextN1.Location = New System.Drawing.Point(70, 80)
        Me.TextN1.Name = "TextN1"
        Me.TextN1.Size = New System.Drawing.Size(80, 20)
        Me.TextN1.TabIndex = 8
        '
        'TextMx1
        '
        Me.TextMx1.Location = New System.Drawing.Point(160, 80)
        Me.TextMx1.Name = "TextMx1"
        Me.TextMx1.Size = New System.Drawing.Size(80, 20)
        Me.TextMx1.TabIndex = 9
        '
        'TextMy1
        '
        Me.TextMy1.Location = New System.Drawing.Point(250, 80)
        Me.TextMy1.Name = "TextMy1"
        Me.TextMy1.Size = New System.Drawing.Size(80, 20)
        Me.TextMy1.TabIndex = 10
        '
        'TextHx1
        '
        Me.TextHx1.Location = New System.Drawing.Point(340, 80)
        Me.TextHx1.Name = "TextHx1"
        Me.TextHx1.Size = New System.Drawing.Size(80, 20)
        Me.TextHx1.TabIndex = 11
        '
        'TextHy1
        '
        Me.TextHy1.Location = New System.Drawing.Point(430, 80)
        Me.TextHy1.Name = "TextHy1"
        Me.TextHy1.Size = New System.Drawing.Size(80, 20)
        Me.TextHy1.TabIndex = 12
        '
        'ChkELU
        '
        Me.ChkELU.Location = New System.Drawing.Point(70, 108)
        Me.ChkELU.Name = "ChkELU"
        Me.ChkELU.Size = New System.Drawing.Size(440, 20)
        Me.ChkELU.TabIndex = 13
        Me.ChkELU.Text = "Contrainte admissible du sol majorée de 4/3 (combinaison accidentelle)"
        '
        'LabelELS
        '
        Me.LabelELS.Location = New System.Drawing.Point(20, 148)
        Me.LabelELS.Name = "LabelELS"
        Me.LabelELS.Size = New System.Drawing.Size(45, 14)
        Me.LabelELS.TabIndex = 14
        Me.LabelELS.Text = "ELS :"
        '
        'TextN2
        '
        Me.TextN2.Location = New System.Drawing.Point(70, 145)
        Me.TextN2.Name = "TextN2"
        Me.TextN2.Size = New System.Drawing.Size(80, 20)
        Me.TextN2.TabIndex = 15
        '
        'TextMx2
        '
        Me.TextMx2.Location = New System.Drawing.Point(160, 145)
        Me.TextMx2.Name = "TextMx2"
        Me.TextMx2.Size = New System.Drawing.Size(80, 20)
        Me.TextMx2.TabIndex = 16
        '
        'TextMy2
        '
        Me.TextMy2.Location = New System.Drawing.Point(250, 145)
        Me.TextMy2.Name = "TextMy2"
        Me.TextMy2.Size = New System.Drawing.Size(80, 20)
        Me.TextMy2.TabIndex = 17
        '
        'TextHx2
        '
        Me.TextHx2.Location = New System.Drawing.Point(340, 145)
        Me.TextHx2.Name = "TextHx2"
        Me.TextHx2.Size = New System.Drawing.Size(80, 20)
        Me.TextHx2.TabIndex = 18
        '
        'TextHy2
        '
        Me.TextHy2.Location = New System.Drawing.Point(430, 145)
        Me.TextHy2.Name = "TextHy2"
        Me.TextHy2.Size = New System.Drawing.Size(80, 20)
        Me.TextHy2.TabIndex = 19
        '
        'ChkELS
        '
        Me.ChkELS.Location = New System.Drawing.Point(70, 173)
        Me.ChkELS.Name = "ChkELS"
        Me.ChkELS.Size = New System.Drawing.Size(440, 20)
        Me.ChkELS.TabIndex = 20
        Me.ChkELS.Text = "Combinaison rare (75 % de la surface comprimée)"
        '
        'BtnOK
        '
        Me.BtnOK.Location = New System.Drawing.Point(340, 210)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(80, 24)
        Me.BtnOK.TabIndex = 21
        Me.BtnOK.Text = "OK"
        '
        'BtnAnnul
        '
        Me.BtnAnnul.Location = New System.Drawing.Point(430, 210)
        Me.BtnAnnul.Name = "BtnAnnul"
        Me.BtnAnnul.Size = New System.Drawing.Size(80, 24)
        Me.BtnAnnul.TabIndex = 22
        Me.BtnAnnul.Text = "Annuler"
        '
        'frmCharge
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(530, 250)
        Me.Controls.Add(Me.BtnAnnul)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.ChkELS)
        Me.Controls.Add(Me.TextHy2)
        Me.Controls.Add(Me.TextHx2)
        Me.Controls.Add(Me.TextMy2)
        Me.Controls.Add(Me.TextMx2)
        Me.Controls.Add(Me.TextN2)
        Me.Controls.Add(Me.LabelELS)
        Me.Controls.Add(Me.ChkELU)
        Me.Controls.Add(Me.TextHy1)
        Me.Controls.Add(Me.TextHx1)
        Me.Controls.Add(Me.TextMy1)
        Me.Controls.Add(Me.TextMx1)
        Me.Controls.Add(Me.TextN1)
        Me.Controls.Add(Me.LabelELU)
        Me.Controls.Add(Me.LabelHy)
        Me.Controls.Add(Me.LabelHx)
        Me.Controls.Add(Me.LabelMy)
        Me.Controls.Add(Me.LabelMx)
        Me.Controls.Add(Me.LabelN)
        Me.Controls.Add(Me.Nud1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "frmCharge"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Semelle superficielle Béton Armé  : charges"
        CType(Me.Nud1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Nud1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelN As System.Windows.Forms.Label
    Friend WithEvents LabelMx As System.Windows.Forms.Label
    Friend WithEvents LabelMy As System.Windows.Forms.Label
    Friend WithEvents LabelHx As System.Windows.Forms.Label
    Friend WithEvents LabelHy As System.Windows.Forms.Label
    Friend WithEvents LabelELU As System.Windows.Forms.Label
    Friend WithEvents TextN1 As System.Windows.Forms.TextBox
    Friend WithEvents TextMx1 As System.Windows.Forms.TextBox
    Friend WithEvents TextMy1 As System.Windows.Forms.TextBox
    Friend WithEvents TextHx1 As System.Windows.Forms.TextBox
    Friend WithEvents TextHy1 As System.Windows.Forms.TextBox
    Friend WithEvents ChkELU As System.Windows.Forms.CheckBox
    Friend WithEvents LabelELS As System.Windows.Forms.Label
    Friend WithEvents TextN2 As System.Windows.Forms.TextBox
    Friend WithEvents TextMx2 As System.Windows.Forms.TextBox
    Friend WithEvents TextMy2 As System.Windows.Forms.TextBox
    Friend WithEvents TextHx2 As System.Windows.Forms.TextBox
    Friend WithEvents TextHy2 As System.Windows.Forms.TextBox
    Friend WithEvents ChkELS As System.Windows.Forms.CheckBox
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents BtnAnnul As System.Windows.Forms.Button
End Class
