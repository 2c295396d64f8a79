' Edits footing design inputs held in shared variables: Load copies them into the controls through
' Affichage, the user changes them, and OK writes them back through Lecture before verification
' accepts or refuses them. Field initializers save a copy of those variables when the form is
' built, and Annuler restores that copy before closing. The footing type list and the seven
' dimension options each switch which radios and text boxes are usable. Dimensions are shown in
' centimetres but stored in metres. A refused OK keeps the dialog open, while an accepted OK or
' Annuler disposes it.
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class FrmHypo

#Region " Déclaration des variables"
    Dim reponse As Integer
    ' The values at opening, which Annuler puts back.
    Dim nom0 As String = nom, nomaffaire0 As String = nomaffaire, ingenieur0 As String = ingenieur
    Dim nsem0 As Integer = nsem, geom0 As Integer = geom, Rang0 As Integer = Rang, choix0 As Integer = choix
    Dim Position0 As Integer = Position_chainage, fouille0 As Integer = fouille, aL0 As Double = aL, bL0 As Double = bL, hL0 As Double = hL
    Dim haut0 As Boolean = Ferraillage_haut, DTU0 As Boolean = DTU, CCTG0 As Boolean = CCTG
#End Region

    Public Sub New()
        MyBase.New()

        'Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()

        'Ajoutez une initialisation quelconque après l'appel InitializeComponent()

    End Sub

#Region "Déclaration des proc.             *"

    '**************************************
    '*  PROCEDURES GESTION HYPOTHESES     *
    '**************************************

#End Region
    Private Sub frmHypo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Affichage()
    End Sub

    ''' <summary>
    ''' Whether the user picks an entry or Affichage sets the index, this handler rewrites geom, so
    ''' the list and geom stay in step. Only type 1 resets Rang to 0 and re-enables options 3 to 6.
    ''' Types 2 and 3 disable options 3 to 5 and leave option 6 as it was. Only type 3 shows the
    ''' chaining position group.
    ''' </summary>
    Private Sub CBoxSemelle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBoxSemelle.SelectedIndexChanged

        ' The combo index maps to geom as index + 1 (0 gives 1, 1 gives 2, 2 gives 3). Both
        ' chaining radios are cleared on every change, so the chaining position has to be chosen
        ' again after a type change.
        Select Case CBoxSemelle.SelectedIndex
            Case 0 ' semelle rectangulaire sous poteau
                geom = 1
                Rang = 0
                RbtnChoix3.Enabled = True
                RbtnChoix4.Enabled = True
                RbtnChoix5.Enabled = True
                RbtnChoix6.Enabled = True
                GroupBox1.Visible = False
                RbtnSemel.Checked = False
                RbtnMur.Checked = False

            Case 1 'type semelle filante sous mur
                geom = 2
                RbtnChoix3.Enabled = False
                RbtnChoix4.Enabled = False
                RbtnChoix5.Enabled = False
                GroupBox1.Visible = False
                RbtnSemel.Checked = False
                RbtnMur.Checked = False

            Case 2 'type chainage filante
                geom = 3
                RbtnChoix3.Enabled = False
                RbtnChoix4.Enabled = False
                RbtnChoix5.Enabled = False
                GroupBox1.Visible = True
                RbtnSemel.Checked = False
                RbtnMur.Checked = False
        End Select
    End Sub

#Region "Procedure Affichage"

    ''' <summary>
    ''' Fills the controls from the shared variables and is called once, from Load. It first clears
    ''' and disables every dimension box, so the choix case below only has to enable and fill the
    ''' boxes of the stored option.
    ''' </summary>
    Private Sub Affichage()
        Dim sValeurint As String

        'Option visible uniquement pour chainage semelle avec voile
        GroupBox1.Visible = False

        ' Initialisations
        Texta2.Text = ""
        Texta2.Enabled = False
        Texta3.Text = ""
        Texta3.Enabled = False
        Texta4.Text = ""
        Texta4.Enabled = False
        Texta5.Text = ""
        Texta5.Enabled = False
        Texta6.Text = ""
        Texta6.Enabled = False
        Texta7.Text = ""
        Texta7.Enabled = False
        TextB4.Text = ""
        TextB4.Enabled = False
        TextB5.Text = ""
        TextB5.Enabled = False
        TextB6.Text = ""
        TextB6.Enabled = False
        TextB7.Text = ""
        TextB7.Enabled = False
        TextH.Text = ""
        TextH.Enabled = False

        ' nsem is shown as a plain integer: 12 gives "12" and 0 gives "0", so the box is never
        ' left empty.
        sValeurint = Format(nsem, "#0")

        Textnom.Text = nom
        Textnsem.Text = sValeurint
        TextnomAffaire.Text = nomaffaire
        Textingenieur.Text = ingenieur


        ' type semelle 0 1 2 3

        Select Case geom
            ' Geom 0 leaves the list with no selection, and a value outside 0 to 3 leaves the list
            ' untouched.
            Case 0
                CBoxSemelle.Text = ""
            Case 1
                ' Setting SelectedIndex raises CBoxSemelle_SelectedIndexChanged when the index
                ' actually changes. That handler rewrites geom and, for type 1, resets Rang to 0
                ' before the user has confirmed anything.
                CBoxSemelle.SelectedIndex = 0
            Case 2
                CBoxSemelle.SelectedIndex = 1
            Case 3
                CBoxSemelle.SelectedIndex = 2

                GroupBox1.Visible = True
                ' The radios are set after SelectedIndex because the change handler clears both of
                ' them, so the reverse order would lose the stored position. Position 1 checks
                ' RbtnMur, 2 checks RbtnSemel, and any other value leaves both unchecked.
                If (Position_chainage = 1) Then
                    RbtnMur.Checked = True
                ElseIf (Position_chainage = 2) Then
                    RbtnSemel.Checked = True
                Else
                    RbtnSemel.Checked = False
                    RbtnMur.Checked = False
                End If
        End Select

        ' coffrage lateral

        Select Case fouille
            ' Fouille 1 checks the formwork radio and 2 unchecks it; any other value leaves the
            ' radio in its designer state.
            Case 1
                RbtnAvecCoff.Checked = True
            Case 2
                RbtnAvecCoff.Checked = False
        End Select

        'Affichage des valeurs existantes

        F_a = Format(aL * 100, "##0")
        F_b = Format(bL * 100, "##0")
        F_h = Format(hL * 100, "##0")

        ' choix
        ' dimensions semelles

        Select Case choix
            ' The F_ texts are metres times 100, formatted as whole centimetres: aL = 1.2 gives
            ' "120" and 1.234 gives "123". They go only into the boxes of the stored option.
            ' Option 1 fills none, 2 and 3 fill one A box, 4 to 6 add a B box, and 7 adds the
            ' height box.
            Case 1
                RbtnChoix1.Checked = True
            Case 2
                RbtnChoix2.Checked = True
                Texta2.Enabled = True
                Texta2.Text = F_a
            Case 3
                RbtnChoix3.Checked = True
                Texta3.Enabled = True
                Texta3.Text = F_a
            Case 4
                RbtnChoix4.Checked = True
                Texta4.Enabled = True
                Texta4.Text = F_a
                TextB4.Enabled = True
                TextB4.Text = F_b
            Case 5
                RbtnChoix5.Checked = True
                Texta5.Enabled = True
                Texta5.Text = F_a
                TextB5.Enabled = True
                TextB5.Text = F_b
            Case 6
                RbtnChoix6.Checked = True
                Texta6.Enabled = True
                Texta6.Text = F_a
                TextB6.Enabled = True
                TextB6.Text = F_b
            Case 7
                RbtnChoix7.Checked = True
                Texta7.Enabled = True
                Texta7.Text = F_a
                TextB7.Enabled = True
                TextB7.Text = F_b
                TextH.Enabled = True
                TextH.Text = F_h
        End Select

        ' Each of the three check boxes mirrors its flag, checked for True and unchecked for
        ' False.
        If Ferraillage_haut Then
            chkHAHaut.Checked = True
        Else
            chkHAHaut.Checked = False
        End If


        If DTU = True Then
            chkDTU1312.Checked = True
        Else
            chkDTU1312.Checked = False
        End If

        If CCTG = True Then
            chkCCTG62.Checked = True
        Else
            chkCCTG62.Checked = False
        End If


    End Sub

#End Region

#Region "Procedure Lecture"

    ''' <summary>
    ''' Copies the controls back into the shared variables and divides dimensions by 100 to turn
    ''' centimetres into metres. CInt and CSng throw InvalidCastException on text that is not a
    ''' number, including an empty box. Variables assigned before the failing line keep their new
    ''' values, and Annuler undoes them from the saved copy.
    ''' </summary>
    Private Sub Lecture()

        nom = Textnom.Text
        ' nom has already been written when this conversion fails on a non-numeric count.
        nsem = CInt(Textnsem.Text)
        nomaffaire = TextnomAffaire.Text
        ingenieur = Textingenieur.Text

        ' No selection (-1) gives 0, and the three list entries give 1 to 3.
        Select Case CBoxSemelle.SelectedIndex + 1
            Case 0
                geom = 0
            Case 1
                geom = 1
                Rang = 0
            Case 2
                geom = 2
            Case 3
                geom = 3
        End Select

        ' The option comes from whichever dimension radio is checked; with none checked, choix and
        ' the dimensions keep their earlier values. Option 2 or 3 writes only aL, 4 to 6 write aL
        ' and bL, and 7 also writes hL. A dimension that the option does not use is left
        ' unchanged.
        If RbtnChoix1.Checked Then
            choix = 1
        End If

        If RbtnChoix2.Checked Then
            choix = 2
            ' Entered in centimetres, so typing 120 gives aL = 1.2.
            aL = CSng(Texta2.Text)
            aL = aL / 100
        End If

        If RbtnChoix3.Checked Then
            choix = 3
            aL = CSng(Texta3.Text)
            aL = aL / 100
        End If

        If RbtnChoix4.Checked Then
            choix = 4
            aL = CSng(Texta4.Text)
            aL = aL / 100
            bL = CSng(TextB4.Text)
            bL = bL / 100
        End If

        If RbtnChoix5.Checked Then
            choix = 5
            aL = CSng(Texta5.Text)
            aL = aL / 100
            bL = CSng(TextB5.Text)
            bL = bL / 100
        End If

        If RbtnChoix6.Checked Then
            choix = 6
            aL = CSng(Texta6.Text)
            aL = aL / 100
            bL = CSng(TextB6.Text)
            bL = bL / 100
        End If

        If RbtnChoix7.Checked Then
            choix = 7
            aL = CSng(Texta7.Text)
            aL = aL / 100
            bL = CSng(TextB7.Text)
            bL = bL / 100
            hL = CSng(TextH.Text)
            hL = hL / 100
        End If

        ' coté position chainage
        If geom = 3 Then
            ' Position_chainage is written only when geom is 3 and otherwise keeps its old value.
            ' 0 means neither side was chosen, which verification refuses.
            If RbtnMur.Checked Then
                Position_chainage = 1
            ElseIf RbtnSemel.Checked Then
                Position_chainage = 2
            Else
                Position_chainage = 0
            End If
        End If


        ' Each flag takes the state of its check box directly.
        If chkHAHaut.Checked = True Then
            Ferraillage_haut = True
        Else
            Ferraillage_haut = False
        End If

        If chkDTU1312.Checked = True Then
            DTU = True
        Else
            DTU = False
        End If

        If chkCCTG62.Checked = True Then
            CCTG = True
        Else
            CCTG = False
        End If

        ' coffrage lateral
        If RbtnAvecCoff.Checked Then
            ' A checked formwork radio gives fouille 1 and anything else gives 2, the two values
            ' Affichage recognises.
            fouille = 1
        Else
            fouille = 2
        End If

    End Sub

#End Region


#Region "Procedure de verification"

    ' Ajout du 17/10/2006
    Private Sub verification(ByRef Verif As Boolean)

        ' Verif must arrive True. Each failing check sets it to False and shows its own message,
        ' so one pass can show several messages. Only the seismic checks return early, and that
        ' also skips the chaining position check.
        Dim Texte As String
        Dim Typboite As VB.MsgBoxStyle
        Dim Titre As String

        Typboite = MsgBoxStyle.Critical
        Titre = "Semelle superficielle Béton Armée"

        ' Geom 0 means no footing type was picked in the list.
        If geom = 0 Then
            Verif = False
            Texte = "Recommencez , la géométrie de la semelle n'est pas précisée!!!"
            MsgBox(Texte, Typboite, Titre)
        End If

        ' For type 1 the B side may not exceed A: aL = 1.2 with bL = 1.5 is refused, while equal
        ' sides pass.
        If geom = 1 And bL > aL Then
            Verif = False
            Texte = "Recommencez , la valeur rentrée pour le" & vbCrLf & " coté B est supérieure au coté A ! "
            MsgBox(Texte, Typboite, Titre)
        End If

        ' This is a warning only: Verif is not changed and bL keeps its value.
        If geom = 2 Or geom = 3 Then
            If bL <> 1 Then
                Texte = "Pour une semelle filante, la valeur de b est prise égale à 1 m par convention."
                MsgBox(Texte, Typboite, Titre)
            End If
        End If

        ' With Sism at 1, pa and pb are compared with 0.251 under the 25 cm message, so pa = 0.25
        ' is refused and 0.30 passes. Option 0 sets both to 0.26, so they pass. Options 1 and 2
        ' set pb to 0.26 and check only pa. Options 3 to 5 check both, and options 6 and 7 are not
        ' checked.
        If Sism = 1 Then

            Texte = "Recommencez , les côtes du poteau doivent être " & vbCrLf & _
                    "supérieures à 25 cm ! (Art.11.3311 des règles PS92)"

            Select Case choix
                Case 0
                    pa = 0.26
                    pb = 0.26
                Case 1, 2
                    pb = 0.26
                    If pa < 0.251 Then
                        MsgBox(Texte, Typboite, Titre)
                        Verif = False
                        Exit Sub
                    End If
                Case 3, 4, 5
                    If pa < 0.251 Then
                        MsgBox(Texte, Typboite, Titre)
                        Verif = False
                        Exit Sub
                    End If
                    If pb < 0.251 Then
                        Verif = False
                        MsgBox(Texte, Typboite, Titre)
                        Exit Sub
                    End If
            End Select
        End If

        ' Geom 3 needs a chaining side, and Lecture leaves Position_chainage at 0 when neither
        ' radio is checked.
        If geom = 3 And (Position_chainage = 0) Then
            Texte = "La position du chainage n'a pas été indiqué !"
            Verif = False
            MsgBox(Texte, Typboite, Titre)
        End If

    End Sub

#End Region

#Region "Gestionnaire RbtnChoix1_MouseUp(MouseUp)"

    ''' <summary>
    ''' Each dimension option handler clears every dimension box, then enables only the boxes its
    ''' option uses and focuses the first one; option 1 uses none. Its own boxes are cleared as
    ''' well, so clicking an option that is already selected empties the values typed in it.
    ''' </summary>
    Private Sub RbtnChoix1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RbtnChoix1.MouseUp

        'RbtnChoix1.MouseUp
        Texta2.Text = ""
        Texta2.Enabled = False
        Texta3.Text = ""
        Texta3.Enabled = False
        Texta4.Text = ""
        Texta4.Enabled = False
        Texta5.Text = ""
        Texta5.Enabled = False
        Texta6.Text = ""
        Texta6.Enabled = False
        Texta7.Text = ""
        Texta7.Enabled = False
        TextB4.Text = ""
        TextB4.Enabled = False
        TextB5.Text = ""
        TextB5.Enabled = False
        TextB6.Text = ""
        TextB6.Enabled = False
        TextB7.Text = ""
        TextB7.Enabled = False
        TextH.Text = ""
        TextH.Enabled = False

    End Sub
#End Region


#Region "Gestionnaire RbtnChoix2_MouseUp(MouseUp)"

    Private Sub RbtnChoix2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RbtnChoix2.MouseUp
        'RbtnChoix2.MouseUp
        Texta2.Text = ""
        Texta2.Enabled = True
        Texta2.Focus()
        Texta3.Text = ""
        Texta3.Enabled = False
        Texta4.Text = ""
        Texta4.Enabled = False
        Texta5.Text = ""
        Texta5.Enabled = False
        Texta6.Text = ""
        Texta6.Enabled = False
        Texta7.Text = ""
        Texta7.Enabled = False
        TextB4.Text = ""
        TextB4.Enabled = False
        TextB5.Text = ""
        TextB5.Enabled = False
        TextB6.Text = ""
        TextB6.Enabled = False
        TextB7.Text = ""
        TextB7.Enabled = False
        TextH.Text = ""
        TextH.Enabled = False
    End Sub

#End Region

#Region "Gestionnaire RbtnChoix3_MouseUp(MouseUp)"

    Private Sub RbtnChoix3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RbtnChoix3.MouseUp
        'RbtnChoix3.MouseUp
        Texta3.Text = ""
        Texta3.Enabled = True
        Texta3.Focus()
        Texta2.Text = ""
        Texta2.Enabled = False
        Texta4.Text = ""
        Texta4.Enabled = False
        Texta5.Text = ""
        Texta5.Enabled = False
        Texta6.Text = ""
        Texta6.Enabled = False
        Texta7.Text = ""
        Texta7.Enabled = False
        TextB4.Text = ""
        TextB4.Enabled = False
        TextB5.Text = ""
        TextB5.Enabled = False
        TextB6.Text = ""
        TextB6.Enabled = False
        TextB7.Text = ""
        TextB7.Enabled = False
        TextH.Text = ""
        TextH.Enabled = False
    End Sub

#End Region

#Region "Gestionnaire RbtnChoix4_MouseUp(MouseUp)"

    ''' <summary>
    ''' Option 4, like 5 and 6, opens one A box and one B box.
    ''' </summary>
    Private Sub RbtnChoix4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RbtnChoix4.MouseUp
        'RbtnChoix4.MouseUp
        Texta4.Text = ""
        Texta4.Enabled = True
        Texta4.Focus()
        Texta2.Text = ""
        Texta2.Enabled = False
        Texta3.Text = ""
        Texta3.Enabled = False
        Texta5.Text = ""
        Texta5.Enabled = False
        Texta6.Text = ""
        Texta6.Enabled = False
        Texta7.Text = ""
        Texta7.Enabled = False
        TextB4.Text = ""
        TextB4.Enabled = True
        TextB5.Text = ""
        TextB5.Enabled = False
        TextB6.Text = ""
        TextB6.Enabled = False
        TextB7.Text = ""
        TextB7.Enabled = False
        TextH.Text = ""
        TextH.Enabled = False
    End Sub

#End Region

#Region "Gestionnaire RbtnChoix5_MouseUp(MouseUp)"

    Private Sub RbtnChoix5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RbtnChoix5.MouseUp
        'RbtnChoix5.MouseUp
        Texta5.Text = ""
        Texta5.Enabled = True
        Texta5.Focus()

        Texta2.Text = ""
        Texta2.Enabled = False
        Texta3.Text = ""
        Texta3.Enabled = False
        Texta4.Text = ""
        Texta4.Enabled = False
        Texta6.Text = ""
        Texta6.Enabled = False
        Texta7.Text = ""
        Texta7.Enabled = False
        TextB4.Text = ""
        TextB4.Enabled = False
        TextB5.Text = ""
        TextB5.Enabled = True
        TextB6.Text = ""
        TextB6.Enabled = False
        TextB7.Text = ""
        TextB7.Enabled = False
        TextH.Text = ""
        TextH.Enabled = False
    End Sub

#End Region

#Region "Gestionnaire RbtnChoix6_MouseUp(MouseUp)"

    Private Sub RbtnChoix6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RbtnChoix6.MouseUp
        'RbtnChoix6.MouseUp
        Texta6.Text = ""
        Texta6.Enabled = True
        Texta6.Focus()
        Texta2.Text = ""
        Texta2.Enabled = False
        Texta3.Text = ""
        Texta3.Enabled = False
        Texta4.Text = ""
        Texta4.Enabled = False
        Texta5.Text = ""
        Texta5.Enabled = False
        Texta7.Text = ""
        Texta7.Enabled = False
        TextB4.Text = ""
        TextB4.Enabled = False
        TextB5.Text = ""
        TextB5.Enabled = False
        TextB6.Text = ""
        TextB6.Enabled = True
        TextB7.Text = ""
        TextB7.Enabled = False
        TextH.Text = ""
        TextH.Enabled = False
    End Sub

#End Region

#Region "Gestionnaire RbtnChoix7_MouseUp(MouseUp)"

    ''' <summary>
    ''' Option 7 is the only one that also opens the height box TextH.
    ''' </summary>
    Private Sub RbtnChoix7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RbtnChoix7.MouseUp
        'RbtnChoix7.MouseUp
        Texta2.Text = ""
        Texta2.Enabled = False
        Texta3.Text = ""
        Texta3.Enabled = False
        Texta4.Text = ""
        Texta4.Enabled = False
        Texta5.Text = ""
        Texta5.Enabled = False
        Texta6.Text = ""
        Texta6.Enabled = False
        Texta7.Text = ""
        Texta7.Enabled = True
        Texta7.Focus()
        TextB4.Text = ""
        TextB4.Enabled = False
        TextB5.Text = ""
        TextB5.Enabled = False
        TextB6.Text = ""
        TextB6.Enabled = False
        TextB7.Text = ""
        TextB7.Enabled = True
        TextH.Text = ""
        TextH.Enabled = True
    End Sub

#End Region

#Region "Procedure Textnomaffaire_Enter (GotFocus)"

    ''' <summary>
    ''' Selecting the whole text on entry lets typing replace the value; each Enter handler below
    ''' does the same for its own box.
    ''' </summary>
    Private Sub Textnomaffaire_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextnomAffaire.Enter
        TextnomAffaire.SelectionStart = 0
        TextnomAffaire.SelectionLength = TextnomAffaire.Text.Length
    End Sub

#End Region

#Region "Procedure Textingenieur_Enter (GotFocus)"

    Private Sub Textingenieur_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Textingenieur.Enter
        Textingenieur.SelectionStart = 0
        Textingenieur.SelectionLength = Textingenieur.Text.Length

    End Sub

#End Region

#Region "Procedure Textnom_Enter (GotFocus)"

    Private Sub Textnom_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Textnom.Enter
        Textnom.SelectionStart = 0
        Textnom.SelectionLength = Textnom.Text.Length
    End Sub

#End Region


#Region "Procedure Textnsem_KeyPress (KeyPress)"

    ''' <summary>
    ''' Key presses in the count box and every dimension box go through Gestion_Keypress, called
    ''' with the event, the box itself and True.
    ''' </summary>
    Private Sub Textnsem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Textnsem.KeyPress
        'Textnsem.keypress
        Gestion_Keypress(e, Textnsem, True)
    End Sub

#End Region

#Region "Procedure Textnsem_Enter (GotFocus)"

    Private Sub Textnsem_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Textnsem.Enter
        Textnsem.SelectionStart = 0
        Textnsem.SelectionLength = Textnsem.Text.Length
    End Sub

#End Region

#Region "Procedure TextH_KeyPress (KeyPress)"

    Private Sub TextH_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextH.KeyPress
        Gestion_Keypress(e, TextH, True)
    End Sub

#End Region

#Region "Procedure TextH_Enter (GotFocus)"

    Private Sub TextH_Enter1(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextH.Enter
        TextH.SelectionStart = 0
        TextH.SelectionLength = TextH.Text.Length
    End Sub

#End Region

#Region "Procedure Texta2_KeyPress (KeyPress)"

    Private Sub Texta2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Texta2.KeyPress
        Gestion_Keypress(e, Texta2, True)
    End Sub

#End Region

#Region "Procedure Texta2_Enter (GotFocus)"

    Private Sub Texta2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Texta2.Enter
        Texta2.SelectionStart = 0
        Texta2.SelectionLength = Texta2.Text.Length
    End Sub

#End Region


#Region "Procedure Texta3_KeyPress (KeyPress)"

    Private Sub Texta3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Texta3.KeyPress
        Gestion_Keypress(e, Texta3, True)
    End Sub

#End Region

#Region "Procedure Texta3_Enter (GotFocus)"

    Private Sub Texta3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Texta3.Enter
        Texta3.SelectionStart = 0
        Texta3.SelectionLength = Texta3.Text.Length
    End Sub

#End Region

#Region "Procedure Texta4_KeyPress (KeyPress)"

    Private Sub Texta4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Texta4.KeyPress
        Gestion_Keypress(e, Texta4, True)
    End Sub

#End Region

#Region "Procedure Texta4_Enter (GotFocus)"

    Private Sub Texta4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Texta4.Enter
        Texta4.SelectionStart = 0
        Texta4.SelectionLength = Texta4.Text.Length
    End Sub

#End Region

#Region "Procedure Texta5_KeyPress (KeyPress)"

    Private Sub Texta5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Texta5.KeyPress
        Gestion_Keypress(e, Texta5, True)

    End Sub

#End Region

#Region "Procedure Texta5_Enter (GotFocus)"

    Private Sub Texta5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Texta5.Enter
        Texta5.SelectionStart = 0
        Texta5.SelectionLength = Texta5.Text.Length
    End Sub

#End Region

#Region "Procedure Texta6_KeyPress (KeyPress)"

    Private Sub Texta6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Texta6.KeyPress
        Gestion_Keypress(e, Texta6, True)
    End Sub

#End Region

#Region "Procedure Texta6_Enter (GotFocus)"

    Private Sub Texta6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Texta6.Enter
        Texta6.SelectionStart = 0
        Texta6.SelectionLength = Texta6.Text.Length
    End Sub

#End Region

#Region "Procedure Texta7_KeyPress (KeyPress)"

    Private Sub Texta7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Texta7.KeyPress
        Gestion_Keypress(e, Texta7, True)
    End Sub

#End Region

#Region "Procedure Texta7_Enter (GotFocus)"

    Private Sub Texta7_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Texta7.Enter
        Texta7.SelectionStart = 0
        Texta7.SelectionLength = Texta7.Text.Length
    End Sub

#End Region

#Region "Procedure Textb4_KeyPress (KeyPress)"

    Private Sub Textb4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextB4.KeyPress
        Gestion_Keypress(e, TextB4, True)
    End Sub

#End Region

#Region "Procedure Textb4_Enter (GotFocus)"

    Private Sub Textb4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextB4.Enter
        TextB4.SelectionStart = 0
        TextB4.SelectionLength = TextB4.Text.Length
    End Sub

#End Region

#Region "Procedure Textb5_KeyPress (KeyPress)"

    Private Sub Textb5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextB5.KeyPress
        Gestion_Keypress(e, TextB5, True)
    End Sub

#End Region

#Region "Procedure Textb5_Enter (GotFocus)"

    Private Sub Textb5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextB5.Enter
        TextB5.SelectionStart = 0
        TextB5.SelectionLength = TextB5.Text.Length
    End Sub

#End Region

#Region "Procedure Textb6_KeyPress (KeyPress)"

    Private Sub Textb6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextB6.KeyPress
        Gestion_Keypress(e, TextB6, True)

    End Sub

#End Region

#Region "Procedure Textb6_Enter (GotFocus)"

    Private Sub Textb6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextB6.Enter
        TextB6.SelectionStart = 0
        TextB6.SelectionLength = TextB6.Text.Length
    End Sub

#End Region

#Region "Procedure Textb7_KeyPress (KeyPress)"

    Private Sub Textb7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextB7.KeyPress
        Gestion_Keypress(e, TextB7, True)
    End Sub

#End Region

#Region "Procedure Textb7_Enter (GotFocus)"

    Private Sub Textb7_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextB7.Enter
        TextB7.SelectionStart = 0
        TextB7.SelectionLength = TextB7.Text.Length
    End Sub

#End Region

#Region "Procedure poubelle"

    Private Sub Poubelle()
    End Sub

#End Region

    ''' <summary>
    ''' Lecture runs before verification because the checks read the shared variables it writes. On
    ''' failure, or on a box that holds no number, the dialog stays open for correction.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' Only InvalidCastException from Lecture's conversions is caught. Variables assigned
        ' before the bad box keep their new values.
        Try
            Lecture()
        Catch ex As InvalidCastException
            MsgBox("Recommencez , une valeur rentrée n'est pas un nombre !", MsgBoxStyle.Critical, "Semelle superficielle Béton Armée")
            Exit Sub
        End Try
        ' verif starts True because verification only ever sets it to False.
        Dim verif As Boolean = True
        verification(verif)

        If verif = False Then
            Exit Sub
        End If
        ' Disposing closes the dialog, and the values Lecture wrote stay in the shared variables.
        Me.Dispose()
        Me.Finalize()
    End Sub

    ''' <summary>
    ''' Puts back the values that the dialog opened with, which a refused OK or the footing type list
    ''' may have overwritten.
    ''' </summary>
    Private Sub BtnAnnul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAnnul.Click
        ' All fifteen values are restored unconditionally, which changes nothing for untouched
        ' ones and undoes a half-completed Lecture.
        nom = nom0 : nomaffaire = nomaffaire0 : ingenieur = ingenieur0 : nsem = nsem0 : geom = geom0 : Rang = Rang0 : choix = choix0
        Position_chainage = Position0 : fouille = fouille0 : aL = aL0 : bL = bL0 : hL = hL0
        Ferraillage_haut = haut0 : DTU = DTU0 : CCTG = CCTG0
        Me.Dispose()
        Me.Finalize()
    End Sub

End Class
