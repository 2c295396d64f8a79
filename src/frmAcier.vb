' Dialog for the steel settings (fe, gamaS, anchorage, steel type, hooks, layer count, spacing),
' which live in variables outside the class. On load, Affichage copies those variables into the
' controls. OK runs Lecture to write the controls back into the same variables, then Verification,
' and the form closes only if both succeed. Annuler restores the snapshot held in the fields
' below. The steel type radio buttons also set defaults directly, including angle1, which no
' control displays.
Option Strict Off
Option Explicit On
Public Class frmAcier
    ' The values at opening, which Annuler puts back.
    Dim fe0 As Integer = fe, gamaS0 As Double = gamaS, ancrage0 As Integer = ancrage, Type_acier0 As Integer = Type_acier
    Dim crochet_TS0 As Boolean = crochet_TS, nbLit0 As Integer = nbLit, espmin0 As Double = espmin, espMax0 As Double = espMax, angle10 As Integer = angle1

    Private Sub frmAcier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call Affichage()

    End Sub


    ''' <summary>
    ''' Spacings are held as hundredths of the entered value and shown multiplied by 100, so an
    ''' espmin of 0.1 appears as "10".
    ''' </summary>
    Private Sub Affichage()
        Dim espace As String, esp As String
        Dim vfe As String
        Dim vGs As String

        vfe = Format(fe, "###")
        vGs = Format(gamaS, "##.00")


        TextFe.Text = vfe
        TextGs.Text = vGs

        ' Codes 1 to 4 each select one anchorage button; any other code leaves the button state
        ' unchanged.
        Select Case ancrage
            Case 1
                Rbtn45.Checked = True
            Case 2
                Rbtn60.Checked = True
            Case 3
                RbtnEquerre.Checked = True
            Case 4
                RbtnNormal.Checked = True
        End Select

        Select Case Type_acier
            Case 1
                ' For type 1 the spacing boxes are disabled and left unfilled, and the two check
                ' boxes reflect nbLit and crochet_TS.
                RbtnTS.Checked = True : Textespmin.Enabled = False : TextespMax.Enabled = False
                If nbLit = 2 Then chk2TS.Checked = True
                If crochet_TS Then chkCrochet.Checked = True
            Case 2
                With Me

                    RbtnHA.Checked = True
                    esp = Format(espmin * 100, "###")
                    .Textespmin.Text = esp
                    espace = Format(espMax * 100, "###")
                    .TextespMax.Text = espace

                End With
        End Select
    End Sub

    ''' <summary>
    ''' Reverses Affichage, writing straight into the outside variables. CInt and CSng throw
    ''' InvalidCastException on non-numeric text, which BtnOK_Click catches.
    ''' </summary>
    Private Sub Lecture()

        fe = CInt(TextFe.Text)
        gamaS = CSng(TextGs.Text)

        If Rbtn45.Checked Then ancrage = 1
        If Rbtn60.Checked Then ancrage = 2
        If RbtnEquerre.Checked Then ancrage = 3
        If RbtnNormal.Checked Then ancrage = 4

        ' Only the chosen type's fields are read, so with type 1 espmin and espMax keep their
        ' earlier values.
        If RbtnTS.Checked Then
            Type_acier = 1
            If chkCrochet.Checked Then crochet_TS = True Else crochet_TS = False
            If chk2TS.Checked Then nbLit = 2 Else nbLit = 1
        End If

        If RbtnHA.Checked Then
            Type_acier = 2
            ' CInt rounds the text to a whole number before the division, so "33" becomes 0.33 and
            ' "12.6" becomes 0.13.
            espmin = CInt(Textespmin.Text)
            espmin /= 100
            espMax = CInt(TextespMax.Text)
            espMax /= 100
        End If

    End Sub

    ''' <summary>
    ''' Lecture has already written fe, gamaS and the other settings before this runs. A False
    ''' result keeps the dialog open; Annuler then puts back the earlier values.
    ''' </summary>
    Private Sub Verification(ByRef Verif As Boolean)

        ' Verif is only ever set to False here, so the caller must pass True. Each failed check
        ' exits at once, so only the first problem is reported.
        Dim Rep As Integer

        ' Any fe other than 400 or 500 needs confirming. DefaultButton2 makes No the default, so
        ' pressing Enter rejects the value.
        If fe <> 400 And fe <> 500 Then
            msg = "La limite élastique des aciers est différente de 400 Mpa" & vbCrLf &
                "et de 500 Mpa." & vbCrLf & "Confirmez-vous cette valeur ?"
            Rep = MsgBox(msg, MsgBoxStyle.Information + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text)
            If Rep = MsgBoxResult.No Then
                Verif = False
                TextFe.Focus()
                Exit Sub
            End If
        End If

        ' Compares the divided values: entries of 10 and 33 give 0.10 against 0.33 and pass.
        If espmin > espMax Then
            msg = "L'espacement minimum entre barres d'acier est supérieur à l'espacement maximum!" & vbCrLf &
            "Merci de modifier les données"
            MsgBox(msg, MsgBoxStyle.Information, Me.Text)
            Verif = False
            Textespmin.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub TextFe_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextFe.Enter

        ' Selecting the whole text on entry lets typing replace the old value.
        TextFe.SelectionStart = 0
        TextFe.SelectionLength = TextFe.Text.Length

    End Sub

    Private Sub TextFe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextFe.KeyPress

        Call Gestion_Keypress(e, TextFe, True)

    End Sub

    Private Sub Textgs_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextGs.Enter
        TextGs.SelectionStart = 0
        TextGs.SelectionLength = TextGs.Text.Length
    End Sub

    Private Sub Textgs_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextGs.KeyPress

        Call Gestion_Keypress(e, TextGs, True)

    End Sub

    Private Sub Textespmin_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Textespmin.KeyPress

        Call Gestion_Keypress(e, Textespmin, True)

    End Sub

    Private Sub Textespmin_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Textespmin.Enter
        Textespmin.SelectionStart = 0
        Textespmin.SelectionLength = Textespmin.Text.Length
    End Sub

    Private Sub TextespMax_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextespMax.Enter
        TextespMax.SelectionStart = 0
        TextespMax.SelectionLength = TextespMax.Text.Length
    End Sub

    Private Sub TextespMax_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextespMax.KeyPress

        Call Gestion_Keypress(e, TextespMax, True)

    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' Starts True because Verification can only clear it.
        Dim Verif As Boolean = True

        Try
            ' If a later box fails to convert, variables read before it, such as fe, have already
            ' been overwritten when the message appears.
            Call Lecture()
        Catch ex As InvalidCastException
            msg = "Une valeur saisie n'est pas un nombre." & vbCrLf & "Merci de modifier les données"
            MsgBox(msg, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End Try
        Call Verification(Verif)
        If Verif = False Then Exit Sub

        ' Reached only when every box converted and every check passed or was confirmed.
        Me.Dispose() : Me.Finalize()

    End Sub

    Private Sub BtnAnnul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAnnul.Click
        ' Restores all nine snapshot values, including angle1, which the type buttons change
        ' without any control showing it.
        fe = fe0 : gamaS = gamaS0 : ancrage = ancrage0 : Type_acier = Type_acier0 : crochet_TS = crochet_TS0
        nbLit = nbLit0 : espmin = espmin0 : espMax = espMax0 : angle1 = angle10
        Me.Dispose() : Me.Finalize()
    End Sub

    Private Sub RbtnHA_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RbtnHA.MouseUp

        ' Loads the type 2 preset: fe 500, spacings 10 and 33 (read back as 0.10 and 0.33), and
        ' angle1 135. The layer and hook options are cleared and locked.
        If RbtnHA.Checked Then
            Type_acier = 2
            TextFe.Text = "500"
            Textespmin.Text = "10"
            TextespMax.Text = "33"
            angle1 = 135
            chk2TS.Checked = False
            chkCrochet.Checked = False
            chk2TS.Enabled = False
            chkCrochet.Enabled = False
            Textespmin.Enabled = True : TextespMax.Enabled = True
        End If
    End Sub

    Private Sub RbtnTS_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RbtnTS.MouseUp
        ' Loads the type 1 preset: fe 500, both spacings 0 and angle1 0. The layer and hook
        ' options are cleared but unlocked for the user to set.
        If RbtnTS.Checked Then
            Type_acier = 1
            TextFe.Text = "500"
            Textespmin.Text = "0"
            TextespMax.Text = "0"
            angle1 = 0
            chk2TS.Checked = False
            chkCrochet.Checked = False
            chk2TS.Enabled = True
            chkCrochet.Enabled = True
        End If
    End Sub
End Class
