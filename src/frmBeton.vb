''' <summary>
''' Edits the concrete and reinforcement-cover settings that are held in shared variables. On load,
''' Affichage copies those values into the text boxes and radio buttons. OK runs Lecture to parse
''' the controls back into the shared variables, then Verification, which asks the user to confirm a
''' cover below the minimum for the chosen class. Verif carries the result of Verification back to
''' BtnOK_Click. Because fc0 to fis0 capture the shared values when the form is created, Annuler can
''' restore them even after a refused OK has already overwritten them.
''' </summary>
Public Class frmBeton
    ''' <summary>
    ''' Eyb and Cg stay on the form: Affichage sets them to fixed values and Lecture reads them from
    ''' their boxes, but no method here passes them on.
    ''' </summary>
    Dim Eyb As Integer, Cg As Single, Verif As Boolean
    ' The values at opening, which Annuler puts back.
    Dim fc0 As Integer = fc, gamaB0 As Double = gamaB, propEp0 As Double = propEp, propDeb0 As Double = propDeb, enr0 As Double = enr, fis0 As Integer = fis

    Private Sub frmBeton_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Affichage()
    End Sub
    Private Sub Affichage()
        Dim fc1 As String, gamaB1 As String, cg1 As String, beta As String, propep1 As String, propDeb1 As String, Eyb1 As String
        ' Verif starts True, so only a "No" answer in Verification can keep OK from closing the
        ' form.
        Verif = True
        Eyb = 20000 : Cg = 2.5 / 100
        ' The "#" placeholders print no padding zeros: an fc of 25 shows as "25", and a gamaB of
        ' 1.5 shows as "1.50".
        fc1 = Format(fc, "###") : gamaB1 = Format(gamaB, "##.00")
        cg1 = Format(Cg * 100, "###.0")
        Eyb1 = Format(Eyb, "######")

        TextFc.Text = fc1
        TextGb.Text = gamaB1
        TextCg.Text = cg1
        TextEyb.Text = Eyb1
        TextDSB.Text = "2500"
        ' The proportions are stored as fractions and shown as percentages, so 0.35 displays as
        ' "35"; Lecture divides by 100 to undo this.
        propep1 = Format(propEp * 100, "###")
        propDeb1 = Format(propDeb * 100, "###")
        Textep.Text = propep1
        Textdeb.Text = propDeb1
        ' enr is stored in metres and compared in centimetres here: 0.05 gives 5 and checks the 5
        ' cm button, while 0.025 gives 2.5, falls to Case Else and shows "2.5" in the free box.
        Select Case enr * 100
            Case 5 : Rbtn5cm.Checked = True : TextEnr.Enabled = False
            Case 3 : Rbtn3cm.Checked = True : TextEnr.Enabled = False
            Case Else : RbtnAutre.Checked = True : TextEnr.Enabled = True
                beta = Format(enr * 100, "###.0") : TextEnr.Text = beta
        End Select
        ' A fis outside 1 to 3 leaves all three buttons unchecked, and Lecture then keeps the old
        ' fis.
        Select Case fis
            Case 1 : RbtnPeuprej.Checked = True
            Case 2 : RbtnPrej.Checked = True
            Case 3 : RbtnTresprej.Checked = True
        End Select
    End Sub
    ''' <summary>
    ''' Checks enr against a minimum that depends on fis (0.02, 0.03 or 0.04). For example, with fis
    ''' = 2 and enr = 0.025 the prompt appears, and answering No sets Verif False and sends focus to
    ''' TextEnr. Answering Yes, or a cover at or above the minimum, leaves Verif unchanged.
    ''' </summary>
    Private Sub Verification()

        Dim I As Integer
        Select Case fis
            Case 1
                If enr < 0.02 Then
                    msg = "L'enrobage des armatures est inférieur à 2 cm." & vbCrLf & "Cette valeur est insuffisante au regard des préconisations" & vbCrLf & "des règles BAEL et du DTU 13.1 ." & vbCrLf & "Confirmez-vous cette valeur ?"
                    ' vbDefaultButton2 makes No the default, so pressing Enter refuses the low
                    ' cover.
                    I = MsgBox(msg, vbYesNo + vbInformation + vbDefaultButton2, Me.Text)
                    If I = vbNo Then
                        Verif = False
                        TextEnr.Focus()
                    Else
                    End If
                Else
                End If
            Case 2
                If enr < 0.03 Then
                    msg = "L'enrobage des armatures est inférieur à 3 cm." & vbCrLf & "Cette valeur est insuffisante au regard des préconisations" & vbCrLf & "des règles BAEL et du DTU 13.1 ." & vbCrLf & "Confirmez-vous cette valeur ?"
                    I = MsgBox(msg, vbYesNo + vbInformation + vbDefaultButton2, Me.Text)
                    If I = vbNo Then
                        Verif = False
                        TextEnr.Focus()
                    Else
                    End If

                End If
            Case 3
                If enr < 0.04 Then
                    msg = "L'enrobage des armatures est inférieur à 4 cm." & vbCrLf & "Cette valeur est insuffisante au regard des préconisations" & vbCrLf & "des règles BAEL et du DTU 13.1 ." & vbCrLf & "Confirmez-vous cette valeur ?"
                    I = MsgBox(msg, vbYesNo + vbInformation + vbDefaultButton2, Me.Text)
                    If I = vbNo Then
                        Verif = False
                        TextEnr.Focus()
                    Else
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Runs when the button is checked, by the mouse or the keyboard, and clears the box for fresh
    ''' input; Affichage fills it after checking the button.
    ''' </summary>
    Private Sub RbtnAutre_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbtnAutre.CheckedChanged

        If RbtnAutre.Checked = True Then
            TextEnr.Text = ""
            TextEnr.Enabled = True
            TextEnr.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Writes straight into the shared variables through implicit conversions, so a non-numeric box
    ''' raises InvalidCastException part-way through, after the earlier assignments have already
    ''' taken effect. For example, "35" in Textep becomes 0.35, and "2.5" in TextEnr becomes 0.025.
    ''' </summary>
    Private Sub Lecture()
        fc = TextFc.Text : gamaB = TextGb.Text
        Cg = CSng(TextCg.Text) / 100 : Eyb = TextEyb.Text
        propEp = Textep.Text / 100 : propDeb = Textdeb.Text / 100
        ' The three tests are independent, so if more than one button were checked, the last one
        ' tested would set enr.
        If Rbtn5cm.Checked = True Then
            enr = 0.05
        End If
        If Rbtn3cm.Checked = True Then
            enr = 0.03
        End If
        If RbtnAutre.Checked = True Then
            enr = CSng(TextEnr.Text) / 100
        End If
        ' fis changes only when one of its buttons is checked.
        If RbtnPeuprej.Checked = True Then
            fis = 1
        End If
        If RbtnPrej.Checked = True Then
            fis = 2
        End If
        If RbtnTresprej.Checked = True Then
            fis = 3
        End If
    End Sub
    ''' <summary>
    ''' Each Enter handler selects the whole text, so typing replaces the value instead of appending
    ''' to it.
    ''' </summary>
    Private Sub TextFc_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextFc.Enter
        TextFc.SelectionStart = 0
        TextFc.SelectionLength = TextFc.Text.Length
    End Sub
    Private Sub TextFc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextFc.KeyPress
        ' Each KeyPress handler passes the event and its own box to the shared Gestion_Keypress.
        Gestion_Keypress(e, TextFc, True)
    End Sub
    Private Sub Textgb_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextGb.Enter
        TextGb.SelectionStart = 0
        TextGb.SelectionLength = TextGb.Text.Length
    End Sub
    Private Sub Textgb_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextGb.KeyPress
        Gestion_Keypress(e, TextGb, True)
    End Sub
    Private Sub Textcg_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextCg.Enter
        TextCg.SelectionStart = 0
        TextCg.SelectionLength = TextCg.Text.Length
    End Sub
    Private Sub Textcg_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextCg.KeyPress
        Gestion_Keypress(e, TextCg, True)
    End Sub
    Private Sub Texteyb_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEyb.Enter

        TextEyb.SelectionStart = 0
        TextEyb.SelectionLength = TextEyb.Text.Length
    End Sub
    Private Sub Texteyb_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEyb.KeyPress
        Gestion_Keypress(e, TextEyb, True)
    End Sub
    Private Sub Textenr_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEnr.Enter

        TextEnr.SelectionStart = 0
        TextEnr.SelectionLength = TextEnr.Text.Length
    End Sub
    Private Sub Textenr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEnr.KeyPress

        Gestion_Keypress(e, TextEnr, True)
    End Sub

    Private Sub Textep_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Textep.Enter

        Textep.SelectionStart = 0
        Textep.SelectionLength = Textep.Text.Length
    End Sub
    Private Sub Textep_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Textep.KeyPress

        Gestion_Keypress(e, Textep, True)
    End Sub
    Private Sub Textdeb_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Textdeb.Enter

        Textdeb.SelectionStart = 0
        Textdeb.SelectionLength = Textdeb.Text.Length
    End Sub
    Private Sub Textdeb_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Textdeb.KeyPress
        Gestion_Keypress(e, Textdeb, True)
    End Sub
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Try
            ' Only cast failures are caught here, and the message asks the user to correct the
            ' data while the form stays open.
            Lecture()
        Catch ex As InvalidCastException
            msg = "Une valeur saisie n'est pas un nombre." & vbCrLf & "Merci de modifier les données"
            MsgBox(msg, vbInformation, Me.Text)
            Exit Sub
        End Try
        ' Verification runs only after a full parse, so it sees the newly entered enr and fis.
        Verification()
        ' After a refusal, Verif is reset so that the next OK is judged afresh. The form stays
        ' open with focus on TextEnr.
        If Verif = False Then
            Verif = True
        Else
            Me.Dispose() : Me.Finalize()
        End If
    End Sub
    ''' <summary>
    ''' Puts back the module values that the dialog opened with, which a refused OK may have
    ''' overwritten.
    ''' </summary>
    Private Sub BtnAnnul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAnnul.Click
        fc = fc0 : gamaB = gamaB0 : propEp = propEp0 : propDeb = propDeb0 : enr = enr0 : fis = fis0
        Me.Dispose() : Me.Finalize()
    End Sub
End Class
