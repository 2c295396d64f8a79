' Shows a set of shared values in text boxes, lets the user edit them, and writes them back to the
' same shared values. On load, affichage multiplies each stored value by a display factor and
' enables only the group that matches geom. On OK, lecture divides each box by the same factor and
' stores the result. Some handlers change shared state at once rather than on OK: picking a
' ListMur row sets Voile and zeroes pa, pb, Ha, nbap and nbag, and the Attente and rang buttons
' set Attente, Rang and default values. OK checks diameters against a bar table and keeps the form
' open on a mismatch; Cancel closes without reading the boxes.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class frmGeom
	Inherits System.Windows.Forms.Form
	' refus is set when a diameter is not a bar size; Ha0 and HAvoile0 are the diameters at opening.
	Dim refus As Boolean, Ha0 As Double = Ha, HAvoile0 As Double = HAvoile
	
	
	Private Sub frmGeom_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		affichage()
		
	End Sub
	
	''' <summary>
	''' Multiplies each value by the factor lecture later divides by, so an unedited form gives back
	''' the same values. The factor is 100 for pa, pb, lcsup, lcinf, Lvoile and espvoile, and 1000
	''' for Ha and HAvoile. Example: HAvoile 0.008 shows as "8", and lcsup 0.16 shows as "16.0".
	''' </summary>
	Private Sub affichage()
		Dim uesp As String
		Dim unbag As String
		Dim udiametre As String
		Dim unbap As String
		Dim ulvoile As String
		Dim upb As String
		Dim upa As String
		Dim ulcinf As String
		Dim ulcsup As String
		' The "#0" pattern always shows at least one digit, so zero appears as "0". The "###"
		' patterns used further down give an empty box for zero.
		upa = VB.Format(pa * 100, "#0")
		upb = VB.Format(pb * 100, "#0")
		udiametre = VB.Format(Ha * 1000, "#0")
		unbap = VB.Format(nbap, "#0")
		unbag = VB.Format(nbag, "#0")
		
		ulcsup = VB.Format(lcsup * 100, "##0.0")
		ulcinf = VB.Format(lcinf * 100, "##0.0")
		
		textpa.Text = upa
		textpb.Text = upb
		textha.Text = udiametre
		textnbag.Text = unbag
		textnbap.Text = unbap
		textexpot.Text = ""
		textexpot.Enabled = False
		texteypot.Text = ""
		texteypot.Enabled = False
		Textex.Text = ""
		Textex.Enabled = False
		chkVoileExcentre.CheckState = System.Windows.Forms.CheckState.Unchecked
		chkVoileExcentre.Enabled = False
		chkPoteau.CheckState = System.Windows.Forms.CheckState.Unchecked
		chkPoteau.Enabled = False
		
		
		' A geom of 1 enables FramePoteau. A geom of 2 or 3 enables framevoile and blanks the pa,
		' pb, Ha, nbap and nbag boxes, so lecture reads them as zero. Any other value leaves the
		' controls as set above.
		Select Case geom
			Case 1
				FramePoteau.Enabled = True
				framevoile.Enabled = False
				RbtnAttenteNon.Enabled = False
				RbtnAttenteOui.Enabled = False
				TextHavoile.Text = ""
				ListMur.Text = ""
				Textesp.Text = ""
				TextLvoile.Text = ""
				
				textpa.Text = upa
				textpb.Text = upb
				textnbap.Text = unbap
				textnbag.Text = unbag
				textha.Text = udiametre
				
				RbtnAttenteOui.Enabled = False
				RbtnAttenteNon.Enabled = False
				
				Rbtn2rang.Enabled = False
				Rbtn1rang.Enabled = False
				
				
			Case 2 'Voile ou mur
				FramePoteau.Enabled = False
				framevoile.Enabled = True
				
				ulvoile = VB.Format(Lvoile * 100, "###")
				TextLvoile.Text = ulvoile
				
				' Voile values 1 to 4 match ListMur rows 0 to 3. Only 1 and 2 fill the diameter
				' and spacing boxes.
				Select Case Voile
					Case 1 'Attente btn voile BA
						' For Voile 1 the Oui button is checked whatever Attente holds. Any Rang
						' other than 1 checks Rbtn2rang.
						RbtnAttenteOui.Checked = True
						udiametre = VB.Format(HAvoile * 1000, "###")
						ulvoile = VB.Format(Lvoile * 100, "###")
						uesp = VB.Format(espvoile * 100, "###")
						TextHavoile.Text = udiametre
						ListMur.SetSelected(0, True)
						Textesp.Text = uesp
						If Rang = 1 Then
							Rbtn1rang.Checked = True
						Else
							Rbtn2rang.Checked = True
						End If
						Textlcsup.Text = ulcsup
						Textlcinf.Text = ulcinf
						
						Textlcsup.Enabled = True
						Textlcinf.Enabled = True
						
						
					Case 2
						' When Attente is True nothing is checked here, so the two buttons keep
						' their designer state.
						If Not (Attente) Then RbtnAttenteNon.Checked = True
						udiametre = VB.Format(HAvoile * 1000, "###")
						ulvoile = VB.Format(Lvoile * 100, "###")
						uesp = VB.Format(espvoile * 100, "###")
						TextHavoile.Text = udiametre
						ListMur.SetSelected(1, True)
						Textesp.Text = uesp
						TextLvoile.Text = ulvoile
						
					Case 3
						If Not (Attente) Then RbtnAttenteNon.Checked = True
						ulvoile = VB.Format(Lvoile * 100, "###")
						ListMur.SetSelected(2, True)
						TextHavoile.Text = ""
						Textesp.Text = ""
						TextLvoile.Text = ulvoile
						
					Case 4
						If Not (Attente) Then RbtnAttenteNon.Checked = True
						ulvoile = VB.Format(Lvoile * 100, "###")
						ListMur.SetSelected(3, True)
						TextHavoile.Text = ""
						Textesp.Text = ""
						TextLvoile.Text = ulvoile
				End Select
				textpa.Text = ""
				textpb.Text = ""
				textnbap.Text = ""
				textnbag.Text = ""
				textha.Text = ""
				
			Case 3
				FramePoteau.Enabled = False
				framevoile.Enabled = True
				
				ulvoile = VB.Format(Lvoile * 100, "###")
				TextLvoile.Text = ulvoile
				
				Select Case Voile
					Case 1, 2 'Choix d'un type de BA
						' Voile - 1 turns 1 or 2 into row 0 or 1. Selecting a row from code raises
						' no MouseUp, so ListMur_MouseUp does not run and the shared values are
						' not zeroed.
						ListMur.SetSelected(Voile - 1, True) 'Choix automatique du type de BA
						' Attente decides whether the diameter, spacing and lc boxes are filled
						' and enabled, or blanked and disabled.
						If Attente = False Then
							RbtnAttenteNon.Checked = True
							TextHavoile.Text = ""
							Textesp.Text = ""
							
							Rbtn2rang.Enabled = False
							Rbtn1rang.Enabled = False
							Textlcsup.Text = ""
							Textlcinf.Text = ""
							Textlcsup.Enabled = False
							Textlcinf.Enabled = False
						Else
							RbtnAttenteOui.Checked = True
							udiametre = VB.Format(HAvoile * 1000, "###")
							ulvoile = VB.Format(Lvoile * 100, "###")
							uesp = VB.Format(espvoile * 100, "###")
							TextHavoile.Text = udiametre
							Textesp.Text = uesp
							
							If Rang = 1 Then
								Rbtn1rang.Checked = True
							Else
								Rbtn2rang.Checked = True
							End If
							Textlcsup.Text = ulcsup
							Textlcinf.Text = ulcinf
							
							Textlcsup.Enabled = True
							Textlcinf.Enabled = True
						End If
						
					Case 3, 4 'Choix d'un Type de maçonnerie
						RbtnAttenteNon.Checked = True
						TextHavoile.Text = ""
						Textesp.Text = ""
						
						Rbtn2rang.Enabled = False
						Rbtn1rang.Enabled = False
						Textlcsup.Text = ""
						Textlcinf.Text = ""
						Textlcsup.Enabled = False
						Textlcinf.Enabled = False
				End Select
				
				textpa.Text = ""
				textpb.Text = ""
				textnbap.Text = ""
				textnbag.Text = ""
				textha.Text = ""
		End Select
		
	End Sub
	
	''' <summary>
	''' Runs only on a mouse release over the box. Checking enables both offset boxes and unchecking
	''' disables them; either way they start empty.
	''' </summary>
	Private Sub ChkPoteau_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkPoteau.MouseUp
		
		If chkPoteau.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			textexpot.Text = ""
			textexpot.Enabled = False
			texteypot.Text = ""
			texteypot.Enabled = False
			
		Else
			textexpot.Text = ""
			textexpot.Enabled = True
			texteypot.Text = ""
			texteypot.Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' Same pattern for the single offset box Textex: it is emptied on each click and enabled only
	''' while checked.
	''' </summary>
	Private Sub chkVoileExcentre_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkVoileExcentre.MouseUp
		
		If chkVoileExcentre.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			Textex.Text = ""
			Textex.Enabled = False
		Else
			Textex.Text = ""
			Textex.Enabled = True
		End If
	End Sub
	
	
	''' <summary>
	''' Sets Voile to the selected row plus one. Every branch zeroes pa, pb, Ha, nbap and nbag in
	''' the shared state straight away, so Cancel keeps these zeros. Rows 2 and 3 also disable the
	''' diameter, spacing and Attente controls. With no row selected (index -1) no branch runs, but
	''' the Attente buttons are still enabled.
	''' </summary>
	Private Sub ListMur_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListMur.MouseUp
		RbtnAttenteNon.Enabled = True
		RbtnAttenteOui.Enabled = True
		
		If ListMur.SelectedIndex = 0 Then
			Voile = 1
			Textesp.Text = ""
			TextHavoile.Enabled = True
			Textesp.Enabled = True
			pa = 0
			pb = 0
			Ha = 0
			nbap = 0
			nbag = 0
		ElseIf ListMur.SelectedIndex = 1 Then
			Voile = 2
			Textesp.Text = ""
			TextHavoile.Enabled = True
			Textesp.Enabled = True
			pa = 0
			pb = 0
			Ha = 0
			nbap = 0
			nbag = 0
		ElseIf ListMur.SelectedIndex = 2 Then
			Voile = 3
			TextHavoile.Text = ""
			Textesp.Text = ""
			TextHavoile.Enabled = False
			Textesp.Enabled = False
			pa = 0
			pb = 0
			Ha = 0
			nbap = 0
			nbag = 0
			RbtnAttenteNon.Enabled = False
			RbtnAttenteOui.Enabled = False
		ElseIf ListMur.SelectedIndex = 3 Then
			Voile = 4
			TextHavoile.Text = ""
			Textesp.Text = ""
			TextHavoile.Enabled = False
			Textesp.Enabled = False
			pa = 0
			pb = 0
			Ha = 0
			nbap = 0
			nbag = 0
			RbtnAttenteNon.Enabled = False
			RbtnAttenteOui.Enabled = False
		End If
	End Sub
	
	Private Sub rbtn1rang_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Rbtn1rang.MouseUp
		If Rbtn1rang.Checked Then Rang = 1
	End Sub
	
	Private Sub rbtn2rang_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Rbtn2rang.MouseUp
		If Rbtn2rang.Checked Then Rang = 2
	End Sub
	
	''' <summary>
	''' Only the boxes are cleared. HAvoile, espvoile, lcsup and lcinf keep their values until
	''' lecture reads the empty boxes as zero on OK.
	''' </summary>
	Private Sub rbtnAttenteNon_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RbtnAttenteNon.MouseUp
		If RbtnAttenteNon.Checked Then
			Attente = False
			TextHavoile.Text = ""
			Textesp.Text = ""
			TextHavoile.Enabled = False
			Textesp.Enabled = False
			
			Textlcsup.Text = ""
			Textlcinf.Text = ""
			
			Textlcsup.Enabled = False
			Textlcinf.Enabled = False
			
			Rbtn2rang.Enabled = False
			Rbtn1rang.Enabled = False
			
		End If
	End Sub
	
	''' <summary>
	''' Each default goes both into a box and into the shared value in matching units. For example,
	''' "8" in TextHavoile matches 0.008 in HAvoile, which is what lecture computes from "8" / 1000.
	''' Rang is set to 1 to agree with the checked button.
	''' </summary>
	Private Sub rbtnAttenteOui_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RbtnAttenteOui.MouseUp
		If RbtnAttenteOui.Checked Then
			Attente = True
			
			TextHavoile.Enabled = True
			Textesp.Enabled = True
			TextHavoile.Text = "8"
			Textesp.Text = "40"
			
			HAvoile = 0.008
			espvoile = 0.4
			
			Rbtn2rang.Enabled = True
			Rbtn1rang.Enabled = True
			Rbtn1rang.Checked = True
			Rang = 1
			
			lcsup = 0.16
			lcinf = 0.16
			
			Textlcsup.Text = "16"
			Textlcinf.Text = "16"
			
			Textlcsup.Enabled = True
			Textlcinf.Enabled = True
			
			TextHavoile.Focus()
		End If
	End Sub
	
	''' <summary>
	''' The shared values are written by lecture before the form is disposed. A diameter that is not
	''' a bar size keeps the form open, with the diameters it opened with.
	''' </summary>
	Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
		' Cleared first because Verification_barre only ever sets refus to True.
		refus = False
		lecture()
		' By now lecture has stored every other value and written "0" into blank boxes. Only the
		' two diameters return to their opening values, and the form stays open for another try.
		If refus Then Ha = Ha0 : HAvoile = HAvoile0 : Exit Sub
		Dispose()
		Me.Finalize()
	End Sub
	
	Private Sub BtnAnnul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAnnul.Click
		Dispose()
		Me.Finalize()
	End Sub
	
	''' <summary>
	''' Undoes the display scaling of affichage and stores each box in the shared values. CSng and
	''' CInt raise an exception on text they cannot convert, and that exception leaves BtnOK_Click
	''' before the form closes.
	''' </summary>
	Private Sub lecture()
		Dim diametre_ok As Boolean
		If textpa.Text = "" Then
			pa = 0
		Else
			pa = CSng(textpa.Text)
		End If
		pa = pa / 100
		
		If textpb.Text = "" Then
			pb = 0
		Else
			pb = CSng(textpb.Text)
		End If
		pb = pb / 100
		
		If textnbag.Text = "" Then
			nbag = 0
		Else
			nbag = CInt(textnbag.Text)
		End If
		' A zero or empty count is worked out from pa by rounding pa × 5 to the nearest whole
		' number, then raised to at least 2. Example: "60" gives pa 0.6, and 0.6 × 5 + 0.5 = 3.5,
		' which Fix cuts to 3. "45" gives 2.75, so 2. An empty pa gives 0, which is raised to 2. A
		' geom 2 or 3 form, whose boxes are blank, therefore still sets nbag to 2.
		If nbag = 0 Then nbag = Fix(pa * 5 + 0.5)
		If nbag < 2 Then nbag = 2
		
		If textnbap.Text = "" Then
			nbap = 0
		Else
			nbap = CInt(textnbap.Text)
		End If
		
		' nbap follows the same rule from pb, with the same minimum of 2.
		If nbap = 0 Then nbap = Fix(pb * 5 + 0.5)
		If nbap < 2 Then nbap = 2
		
		If textha.Text = "" Then
			Ha = 0
		Else
			Ha = CSng(textha.Text)
		End If
		Ha = Ha / 1000
		' diametre_ok is a local that starts False on each call. So when Ha, pa or pb is zero, no
		' check runs and refus stays False, but textha still takes the focus.
		If Ha <> 0 And pa <> 0 And pb <> 0 Then Call Verification_barre(Ha, diametre_ok)
		' diametre_ok keeps its earlier value when no check was run. That value is also reused for
		' the wall bar check below.
		If diametre_ok = False Then textha.Focus()
		
		' Blank boxes are given the text "0" before conversion, so after a refused OK the user
		' sees 0 in them.
		If Textesp.Text = "" Then Textesp.Text = "0"
		espvoile = CSng(Textesp.Text)
		espvoile = espvoile / 100
		
		If TextHavoile.Text = "" Then TextHavoile.Text = "0"
		HAvoile = CSng(TextHavoile.Text)
		HAvoile = HAvoile / 1000
		' A zero wall diameter skips the table check, so an empty TextHavoile never causes a
		' refusal.
		If HAvoile <> 0 Then Call Verification_barre(HAvoile, diametre_ok)
		If diametre_ok = False Then TextHavoile.Focus()
		
		If Textlcinf.Text = "" Then Textlcinf.Text = "0"
		lcinf = CSng(Textlcinf.Text)
		lcinf = lcinf / 100
		
		If Textlcsup.Text = "" Then Textlcsup.Text = "0"
		lcsup = CSng(Textlcsup.Text)
		lcsup = lcsup / 100
		
		If TextLvoile.Text = "" Then TextLvoile.Text = "0"
		Lvoile = CSng(TextLvoile.Text)
		Lvoile = Lvoile / 100
		
	End Sub
	
	''' <summary>
	''' After ddio() runs, compares X for exact equality with dio(1) to dio(10) and returns on the
	''' first match with Verif_HA True. Because the test is exact, X must equal a table entry bit
	''' for bit after the division in lecture. With no match it shows a message, sets Verif_HA False
	''' and sets refus True.
	''' </summary>
	Private Sub Verification_barre(ByVal X As Double, ByRef Verif_HA As Boolean)
		Dim n As Integer
		ddio()
		For n = 1 To 10
			If X = dio(n) Then
				Verif_HA = True
				Exit Sub
			End If
		Next n
		msg = "Recommencez , la valeur rentrée ne" & vbCrLf & " correspond pas à un diamètre de barre ! "
		MsgBox(msg, MsgBoxStyle.Critical)
		Verif_HA = False
		refus = True
	End Sub
	
	''' <summary>
	''' Copies nbag into Rang only when geom is 1; any other geom leaves Rang unchanged.
	''' </summary>
	Private Sub Verification()
		
		If geom = 1 Then Rang = nbag
		
	End Sub
	
	''' <summary>
	''' Each Enter handler selects the whole text, so typing replaces the value instead of inserting
	''' into it.
	''' </summary>
	Private Sub textexpot_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles textexpot.Enter
		textexpot.SelectionStart = 0
		textexpot.SelectionLength = Len(textexpot.Text)
	End Sub
	
	''' <summary>
	''' Every editable box passes its key presses to the shared Gestion_Keypress routine with the
	''' same True flag.
	''' </summary>
	Private Sub textexpot_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles textexpot.KeyPress
		Gestion_Keypress(e, textexpot, True)
	End Sub
	
	
	Private Sub texteypot_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles texteypot.Enter
		texteypot.SelectionStart = 0
		texteypot.SelectionLength = Len(texteypot.Text)
	End Sub
	
	Private Sub texteypot_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles texteypot.KeyPress
		Gestion_Keypress(e, texteypot, True)
	End Sub
	
	Private Sub textpa_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles textpa.Enter
		textpa.SelectionStart = 0
		textpa.SelectionLength = Len(textpa.Text)
	End Sub
	
	Private Sub textpa_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles textpa.KeyPress
		Gestion_Keypress(e, textpa, True)
	End Sub
	
	Private Sub textpb_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles textpb.Enter
		textpb.SelectionStart = 0
		textpb.SelectionLength = Len(textpb.Text)
	End Sub
	
	Private Sub textpb_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles textpb.KeyPress
		Gestion_Keypress(e, textpb, True)
	End Sub
	
	Private Sub textha_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles textha.Enter
		textha.SelectionStart = 0
		textha.SelectionLength = Len(textha.Text)
	End Sub
	
	Private Sub textha_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles textha.KeyPress
		Gestion_Keypress(e, textha, True)
	End Sub
	
	Private Sub textnbag_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles textnbag.Enter
		textnbag.SelectionStart = 0
		textnbag.SelectionLength = Len(textnbag.Text)
	End Sub
	
	Private Sub textnbag_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles textnbag.KeyPress
		Gestion_Keypress(e, textnbag, True)
	End Sub
	
	Private Sub textnbap_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles textnbap.Enter
		textnbap.SelectionStart = 0
		textnbap.SelectionLength = Len(textnbap.Text)
	End Sub
	
	Private Sub textnbap_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles textnbap.KeyPress
		Gestion_Keypress(e, textnbap, True)
	End Sub
	
	Private Sub TextLvoile_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextLvoile.Enter
		TextLvoile.SelectionStart = 0
		TextLvoile.SelectionLength = Len(TextLvoile.Text)
	End Sub
	
	Private Sub TextLvoile_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextLvoile.KeyPress
		Gestion_Keypress(e, TextLvoile, True)
	End Sub
	
	Private Sub textex_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Textex.Enter
		Textex.SelectionStart = 0
		Textex.SelectionLength = Len(Textex.Text)
	End Sub
	
	Private Sub textex_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Textex.KeyPress
		Gestion_Keypress(e, Textex, True)
	End Sub
	
	Private Sub Texthavoile_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextHavoile.Enter
		TextHavoile.SelectionStart = 0
		TextHavoile.SelectionLength = Len(TextHavoile.Text)
	End Sub
	
	Private Sub Texthavoile_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextHavoile.KeyPress
		Gestion_Keypress(e, TextHavoile, True)
	End Sub
	
	Private Sub textesp_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Textesp.Enter
		Textesp.SelectionStart = 0
		Textesp.SelectionLength = Len(Textesp.Text)
	End Sub
	
	Private Sub textesp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Textesp.KeyPress
		Gestion_Keypress(e, Textesp, True)
	End Sub
	
	''' <summary>
	''' lecture divides the lc boxes by 100, and affichage shows them with one decimal, so an entry
	''' of "16" comes back as "16.0".
	''' </summary>
	Private Sub Textlcsup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Textlcsup.KeyPress
		Gestion_Keypress(e, Textlcsup, True)
	End Sub
	
	Private Sub Textlcsup_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Textlcsup.Enter
		Textlcsup.SelectionStart = 0
		Textlcsup.SelectionLength = Len(Textlcsup.Text)
	End Sub
	
	Private Sub Textlcinf_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Textlcinf.KeyPress
		Gestion_Keypress(e, Textlcinf, True)
	End Sub
	
	Private Sub Textlcinf_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Textlcinf.Enter
		Textlcinf.SelectionStart = 0
		Textlcinf.SelectionLength = Len(Textlcinf.Text)
	End Sub

End Class
