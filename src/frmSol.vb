''' <summary>
''' A dialog for editing calculation inputs that live in the shared General module: q, hf, dss, ELU,
''' ELS, the Sism flag, the Tass flag, alpha, and the indexed z/EM arrays. On load, Affichage copies
''' the stored values into the boxes. The Tassement checkbox enables or clears the alpha/EM/z
''' fields, and Nud1 picks which index of z and EM is being edited. alpha, z and EM are written to
''' General as soon as their box loses focus, while the other fields are only read by lecture when
''' OK is clicked. The form closes on OK only if ELU, q and hf are all non-zero.
''' </summary>
Public Class frmSol

    Private Sub frmSol_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Affichage()
    End Sub

    Private Sub Affichage()

        Dim Str_Tassement As String
        Dim Str_alpha As String
        Dim Str_E_moy As String

        ' F_q is kept in General as a formatted string, and that string is what the q box shows.
        General.F_q = Format(General.q, "#0.000")
        ' hf and dss are stored as fractions and shown multiplied by 100; lecture divides them by
        ' 100 again, so a stored 0.35 is shown as "35.00" and read back as 0.35.
        Dim STR_Hf As String = Format(General.hf * 100.0, "#0.00")
        Dim Str_dss As String = Format(General.dss * 100.0, "0.00")
        Dim Str_ELU As String = Format(General.ELU, "0.00")
        Dim Str_ELS As String = Format(General.ELS, "0.00")

        'Intitialisation des textbox
        Textq.Text = General.F_q
        Texthf.Text = STR_Hf
        Textdss.Text = Str_dss
        Textelu.Text = Str_ELU
        Textels.Text = Str_ELS

        ' Only a Sism value of 1 selects Oui; any other value, including the 2 that lecture
        ' writes, selects Non.
        If (General.Sism = 1) Then
            RbtnOui.Checked = True
        Else
            RbtnNon.Checked = True
        End If

        'Si le calcul du tassement n'est pas demandé : les champs associés ne peuvent être remplis et sont désactivés
        If (General.Tass = False) Then
            ChkTassement.Checked = False
            TextAlpha.Text = ""
            TextAlpha.Enabled = False
            TextEM.Text = ""
            TextEM.Enabled = False
            TextZ.Text = ""
            TextZ.Enabled = False
            Nud1.Text = "1"
            Nud1.Enabled = False
        Else
            ' Only index 1 of z and EM is shown on opening, which matches Nud1 being set to "1".
            Str_alpha = Format(General.alpha, "#0.00")
            Str_E_moy = Format(General.EM(1), "##0.00")
            Str_Tassement = Format(General.z(1), "#0.00")
            ChkTassement.Checked = True
            TextAlpha.Text = ""
            TextAlpha.Enabled = True
            TextAlpha.Text = Str_alpha
            TextEM.Text = ""
            TextEM.Enabled = True
            TextZ.Text = ""
            TextZ.Enabled = True
            TextEM.Text = Str_E_moy
            TextZ.Text = Str_Tassement
            Nud1.Text = "1"
            Nud1.Enabled = True
        End If

    End Sub

    Private Sub ChkTassement_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ChkTassement.MouseUp
        Dim cpt As Integer


        If (ChkTassement.Checked = False) Then
            TextAlpha.Text = ""
            TextAlpha.Enabled = False
            TextEM.Text = ""
            TextEM.Enabled = False
            TextZ.Text = ""
            TextZ.Enabled = False
            Nud1.Text = "1"
            Nud1.Enabled = False
            General.alpha = 0
            General.Tass = False

            'RAZ de tout les modules pressiométrique
            For cpt = 1 To 16
                General.z(cpt) = 0
                General.EM(cpt) = 0
            Next

            BtnOK.Focus()

        Else

            ' The boxes are re-enabled but left blank, because any earlier values were cleared
            ' when the box was unchecked.
            TextAlpha.Text = ""
            TextAlpha.Enabled = True
            TextEM.Text = ""
            TextEM.Enabled = True
            TextZ.Text = ""
            TextZ.Enabled = True
            Nud1.Enabled = True
            General.Tass = True
            TextAlpha.Focus()

        End If

    End Sub

    ''' <summary>
    ''' An index whose z is zero is shown as two blank boxes, even if its EM holds a non-zero value.
    ''' </summary>
    Private Sub Nud1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Nud1.MouseUp
        Dim Str_Tassement As String
        Dim Str_E_moy As String

        ' The spinner text is used directly as the index into General.z and General.EM.
        Dim Cpt As Integer = CInt(Nud1.Text)

        If (General.z(Cpt) <> 0) Then
            Str_E_moy = Format(General.EM(Cpt), "##0.00")
            Str_Tassement = Format(General.z(Cpt), "#0.00")

            TextEM.Text = Str_E_moy
            TextZ.Text = Str_Tassement
        Else

            TextEM.Text = ""
            TextZ.Text = ""

        End If

        TextEM.Focus()

    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Dim donnee_ok As Boolean
        ' lecture receives this flag ByRef and can only set it to False, so it must start as True.
        donnee_ok = True
        Call lecture(donnee_ok)

        ' On invalid data the dialog stays open and nothing tells the user why.
        If (donnee_ok = False) Then

        Else
            Me.Dispose()
            Me.Finalize()
        End If


    End Sub

    Private Sub BtnAnnul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAnnul.Click
        ' Cancel does not call lecture, so q, hf, dss, ELU, ELS and Sism keep their old values,
        ' but alpha, z and EM typed before this point were already stored by their LostFocus
        ' handlers.
        Me.Dispose()
        Me.Finalize()
    End Sub

    ''' <summary>
    ''' A blank box is first replaced by "0" in the box itself and then converted, so an empty field
    ''' counts as zero; CSng parses with the current culture's decimal separator.
    ''' </summary>
    Private Sub lecture(ByRef donnee_ok As Boolean)

        If (Texthf.Text = "") Then Texthf.Text = "0"
        General.hf = CSng(Me.Texthf.Text)
        General.hf = General.hf / 100
        If (Textdss.Text = "") Then Textdss.Text = "0"
        General.dss = CSng(Me.Textdss.Text)
        General.dss = General.dss / 100
        If (Textelu.Text = "") Then Textelu.Text = "0"
        General.ELU = CSng(Me.Textelu.Text)
        If (Textels.Text = "") Then Textels.Text = "0"
        General.ELS = CSng(Me.Textels.Text)
        If (Textq.Text = "") Then Textq.Text = "0"
        General.q = CSng(Me.Textq.Text)

        If (RbtnOui.Checked = True) Then
            General.Sism = 1
        Else
            ' Any state other than Oui being checked is stored as 2.
            General.Sism = 2
        End If


        ' These checks run after the division by 100, so hf must be non-zero as a fraction; dss
        ' and ELS may be zero.
        If (General.ELU = 0) Then donnee_ok = False
        If (General.q = 0) Then donnee_ok = False
        If (General.hf = 0) Then donnee_ok = False

    End Sub

#Region "Vérification et gestion de saisie 'KeyPress'"

    ''' <summary>
    ''' Each Enter handler selects the whole text so that the first keystroke replaces the shown
    ''' value.
    ''' </summary>
    Private Sub textdss_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Textdss.Enter
        Textdss.SelectionStart = 0
        Textdss.SelectionLength = Textdss.Text.Length
    End Sub

    Private Sub textdss_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Textdss.KeyPress

        ' Every numeric box sends its keystrokes through the same General.Gestion_Keypress call
        ' with True as the third argument.
        Call General.Gestion_Keypress(e, Textdss, True)

    End Sub

    Private Sub textelu_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Textelu.Enter
        Textelu.SelectionStart = 0
        Textelu.SelectionLength = Textelu.Text.Length
    End Sub

    Private Sub textelu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Textelu.KeyPress

        Call General.Gestion_Keypress(e, Textelu, True)

    End Sub

    Private Sub textels_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Textels.Enter
        Textels.SelectionStart = 0
        Textels.SelectionLength = Textels.Text.Length
    End Sub

    Private Sub textels_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Textels.KeyPress

        Call General.Gestion_Keypress(e, Textels, True)

    End Sub


    Private Sub textq_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Textq.Enter
        Textq.SelectionStart = 0
        Textq.SelectionLength = Textq.Text.Length
    End Sub

    Private Sub textq_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Textq.KeyPress

        Call General.Gestion_Keypress(e, Textq, True)

    End Sub

    Private Sub texthf_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Texthf.Enter
        Texthf.SelectionStart = 0
        Texthf.SelectionLength = Texthf.Text.Length
    End Sub

    Private Sub texthf_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Texthf.KeyPress

        Call General.Gestion_Keypress(e, Texthf, True)

    End Sub


    Private Sub textz_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextZ.Enter
        TextZ.SelectionStart = 0
        TextZ.SelectionLength = TextZ.Text.Length
    End Sub

    Private Sub textz_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextZ.KeyPress

        Call General.Gestion_Keypress(e, TextZ, True)

    End Sub

    ''' <summary>
    ''' z is stored at the current Nud1 index when focus leaves the box; for example, with Nud1 at
    ''' 3, typing 2.5 and then clicking the spinner sets z(3) to 2.5 before Nud1_MouseUp loads the
    ''' next index.
    ''' </summary>
    Private Sub Textz_Lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextZ.LostFocus
        Dim cpt As Integer


        If (TextZ.Text = "") Then TextZ.Text = "0"
        cpt = CInt(Nud1.Text)
        General.z(cpt) = CSng(Me.TextZ.Text)

    End Sub

    Private Sub textem_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEM.Enter
        TextEM.SelectionStart = 0
        TextEM.SelectionLength = TextEM.Text.Length
    End Sub

    Private Sub textem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEM.KeyPress

        Call General.Gestion_Keypress(e, TextEM, True)

    End Sub

    Private Sub TextEM_Lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEM.LostFocus
        Dim cpt As Integer


        ' Works like the z handler: a blank box becomes 0 and is stored in EM at the index shown
        ' by Nud1.
        If (TextEM.Text = "") Then TextEM.Text = "0"
        cpt = CInt(Nud1.Text)
        General.EM(cpt) = CSng(Me.TextEM.Text)

    End Sub

    Private Sub textalpha_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextAlpha.Enter
        TextAlpha.SelectionStart = 0
        TextAlpha.SelectionLength = TextAlpha.Text.Length
    End Sub

    Private Sub textalpha_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextAlpha.KeyPress

        Call General.Gestion_Keypress(e, TextAlpha, True)

    End Sub

    Private Sub TextAlpha_Lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextAlpha.LostFocus

        ' alpha is a single value, not indexed by Nud1, and a blank box is stored as 0.
        If (TextAlpha.Text = "") Then TextAlpha.Text = "0"
        General.alpha = CSng(Me.TextAlpha.Text)

    End Sub

#End Region

End Class
