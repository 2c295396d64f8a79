''' <summary>
''' Shared project state that forms read and write; the routines below reset it or load the sample
''' case.
''' </summary>
Module General

    Public nsem As Integer                      'NOMBRE DE SEMELLE A FONDER
    Public nsmax As Integer
    Public NLit_TS(3) As Integer
    Public nbLit As Integer
    Public F_p(2, 4) As String
    Public F_a, F_b, F_h, F_q As String
    Public msg As String
    Public ms1(4) As Double
    Public calcc(2) As Double 'Pile à la fondation
    ''' <summary>
    ''' Load arrays are filled and cleared from index 1 only, so row and column 0 stay unused here.
    ''' </summary>
    Public mx(2, 4), mty(2, 4), Hx(2, 4), Hy(2, 4), Vu As Double
    Public p(2, 4) As Double
    Public comb(2, 4) As Double
    Public z(16) As Double
    Public aL, bL, hL, q, hf, pa, pb As Double
    Public nbag, nbap, nbarA, nbarAh, nbarB, nbarBh As Integer
    Public Type_acier As Integer
    Public Ha, la, lb, lah, lbh, lc As Double
    Public laTS, lbTS As Double
    Public ilA, ilAh, ilATS, ilB, ilBh, ilBTS As Double
    Public iretA, iretAh, iretATS, iretB, iretBh, IretBTS As Double
    Public a, b As Double
    Public propEp, propDeb As Double
    Public Sism As Integer
    Public angle1, angle2, angle3 As Integer
    Public lc1, lc2, taumax As Double
    Public phiA, phiAh, phib, phiBh As Double
    Public EM(16), ntaumax, vulim As Double
    Public xamax, xbmax As Double '***MOMENT MAXIMUM PAR RAPPORT A AX
    Public Attente As Boolean  'presence de barres d'attente ventrées
    Public Ferraillage_haut As Boolean ' C=On effectue le ferraillage des nervures
    'VOILE'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Voile As Integer
    Public Lvoile, HAvoile, espvoile, rm As Double
    Public cadre, St, Si, Sd, Sc As Double
    Public DTU As Boolean ' Double Treillis soudé
    Public CCTG As Boolean  ' CCTG ?
    Public espmin, espMax As Double
    '**************************************
    Public fouille As Integer
    Public geom As Integer
    Public choix As Integer
    Public Position_chainage As Integer
    ' Cm = Chainage en Partie Centrale
    ' Cg = Chainage sur la Gauche
    ' Cd = Chainage sur la Droite
    Public alpha As Double
    Public feuillehypo As Integer
    Public assa, assb, assah, assbh As Double
    Public crochet_TS As Boolean
    Public Rang As Integer          'Rang (Premier, deuxieme ,...)
    Public ancrage As Integer
    Public lcsup, lcinf As Double

    'AFFAIRES EN COURS
    Public l_strFileName As String
    Public nom As String
    'Pour manipuler les feuilles Excel
    Public nomaffaire As String
    Public nacomb, nasacomb, nasahcomb, nbcomb, nasbcomb, nasbhcomb As Integer
    'Pour manipuler la feuille MathCad
    Public ingenieur As String
    'SAUVEGARDE DE LA SEMELLE DANS UN FICHIER
    'deplacement vertical entre 2 barres d'Epingles
    Public nbha As Integer
    Public fis, fc, fe As Integer
    Public h, moment As Double
    Public Tass As Boolean
    Public sigma_beton As Double
    Public ELU, ELS As Double
    Public Abas, Bbas, Ahaut, Bhaut, smax As Double
    Public espa, espb, enr As Double
    Public dss, dsb As Double
    Public Icrochet As Integer 'Longueur en X du crochet
    Public gamaB, gamaS, taul, taull, tol1 As Double
    'Declaration des TS
    'TS 1
    Private nom_TS() As String = New String() {"ST 10", "ST 20", "ST 25", "ST 30", "ST 35", "ST 45", "ST 50", "ST 60", "ST 25C", "ST 40C", "ST 65C"}
    'TS 2
    Private section_longitudinale() As Single = New Single() {1.19, 1.88, 2.57, 2.83, 3.85, 4.24, 5.03, 6.36, 2.57, 3.85, 6.36}
    ''' <summary>
    ''' Entry i here, in nom_TS, section_longitudinale and espacement_transversal describes the same
    ''' mesh. All four must keep 11 entries in the same order.
    ''' </summary>
    Private section_transversale() As Single = New Single() {1.19, 1.28, 1.28, 1.28, 1.28, 1.68, 1.68, 2.51, 2.57, 3.85, 6.36}
    'TS 3
    Private espacement_transversal() As Integer = New Integer() {200, 300, 300, 300, 300, 300, 300, 200, 150, 100, 100}
    ''' <summary>
    ''' An upper bound of 10 gives 11 slots, the same count as the mesh tables.
    ''' </summary>
    Public dio(10) As Double

    '*****************************
    Public Sub Mise_a_zero_generale()
        Dim i As Integer
        nomaffaire = ""          'MISE A ZERO DES DIFFERENTES CHAINES
        ingenieur = ""          'DE LA FEUILLE MATHCAD

        Initialisation_Materiaux()
        Mise_a_zero_geometrie()
        Mise_a_zero_charge()
        Mise_a_zero_valeurs_de_calcul()
        Tass = False
        alpha = 0
        ' Index 0 of z and EM is not cleared.
        For i = 1 To 16           'MISE A ZERO DES TABLEAUX
            z(i) = 0
            EM(i) = 0
        Next i
    End Sub
    ''' <summary>
    ''' Not everything returns to zero. choix, Type_acier, nbLit, Sism, DTU, propEp, propDeb and
    ''' fouille get non-zero starting values.
    ''' </summary>
    Public Sub Mise_a_zero_geometrie()
        'MISE A ZERO DES DONNEES DU SOL
        nom = ""
        nsem = 0
        geom = 0 ' FORME
        choix = 1 'Excentrée 
        aL = 0
        bL = 0
        hL = 0
        q = 0
        hf = 0
        pa = 0
        pb = 0
        nbag = 0
        nbap = 0
        Ha = 0
        a = 0
        b = 0
        Voile = 0
        Lvoile = 0
        HAvoile = 0
        espvoile = 0
        Position_chainage = 0
        Type_acier = 1
        nbLit = 1
        Sism = 2
        Attente = False
        Rang = 0
        lcsup = 0
        lcinf = 0
        crochet_TS = False
        Ferraillage_haut = False
        DTU = True
        CCTG = False
        propEp = 0.03
        propDeb = 0.05
        fouille = 1
    End Sub
    ''' <summary>
    ''' Clears rows 1 to 2 and columns 1 to 4 of every load array and leaves index 0 as it is.
    ''' </summary>
    Public Sub Mise_a_zero_charge()
        Dim i, j As Integer
        For i = 1 To 2
            For j = 1 To 4
                p(i, j) = 0
                mx(i, j) = 0
                mty(i, j) = 0
                Hx(i, j) = 0
                Hy(i, j) = 0
                comb(i, j) = 0
            Next j
        Next i
    End Sub
    ''' <summary>
    ''' Resets diameters, anchorage and bar data for directions A and B. nbarAh, nbarBh, ilAh,
    ''' iretAh, lah and the like keep their values.
    ''' </summary>
    Public Sub Mise_a_zero_valeurs_de_calcul()

        phiA = 0
        phiAh = 0
        phib = 0
        phiBh = 0
        assa = 0
        assb = 0
        assah = 0
        assbh = 0
        nbarA = 0
        phiA = 0
        ilA = 0
        iretA = 0
        la = 0
        nbarB = 0
        phib = 0
        ilB = 0
        iretB = 0
        lb = 0

        lc1 = 0
        lc2 = 0
    End Sub
    ''' <summary>
    ''' Default materials: concrete fc 25 MPa with gamaB 1.5 and 2500 kg/m³ (dsb in MN/m³, as dss), steel
    ''' fe 500 MPa with gamaS 1.15, first cracking case, 5 cm cover, the soil pressure factor tol1, and
    ''' the mandrel radius rm of the hooks, 5.5 bar diameters (CCTG 65 for HA bars).
    ''' </summary>
    Public Sub Initialisation_Materiaux()
        fc = 25
        gamaB = 1.5
        fe = 500
        gamaS = 1.15
        fis = 1
        enr = 0.05
        dsb = 0.025
        tol1 = 1
        rm = 5.5
    End Sub
    ''' <summary>
    ''' Writes the sample case over the current state. The loads set only column 1 of each row, so
    ''' other columns keep what they held unless Mise_a_zero_charge ran first.
    ''' </summary>
    Public Sub Initialisation()
        nomaffaire = "Exemple 1"
        ingenieur = "BAEL 99"
        '"GEOMETRIE_SEMELLE"
        choix = 1
        aL = 6
        bL = 4
        hL = 0
        q = 0.35
        nom = "S6"
        hf = 0.8
        nsem = 3
        geom = 1
        pa = 0.6
        pb = 0.4
        nbag = 4
        nbap = 3
        a = 0.0
        b = 0.0
        Ha = 0.012
        Position_chainage = 0
        Attente = False
        Rang = 0


        ' "CHARGEMENT_AU_SOL"
        p(1, 1) = 1.17
        mx(1, 1) = 0
        mty(1, 1) = 0.13
        Hx(1, 1) = 0
        Hy(1, 1) = 0
        comb(1, 1) = 0

        ' "CHARGEMENT_2_AU_SOL"
        p(2, 1) = 0.86
        mx(2, 1) = 0
        mty(2, 1) = 0.09
        Hx(2, 1) = 0
        Hy(2, 1) = 0
        comb(2, 1) = 0

    End Sub
    ''' <summary>
    ''' Returns the absolute key code for a digit, minus sign, comma or backspace, and 0 otherwise.
    ''' For example 51 gives 51, -44 gives 44 and 46 gives 0.
    ''' </summary>
    Public Function CheckAscii(ByVal KeyAscii As Integer) As Integer
        'FONCTION PERMETTANT DE NE RETENIR POUR DES DONNEES
        'LES VALEURS NUMERIQUES , OU SIGNE = "-"  , OU LA VIRGULE , OU BACK SPACE
        CheckAscii = System.Math.Abs(KeyAscii)
        If KeyAscii < 0 Then If System.Math.Abs(KeyAscii) = 44 Then Exit Function
        If System.Math.Abs(KeyAscii) = 45 Then Exit Function 'Sign -
        If System.Math.Abs(KeyAscii) = 8 Then Exit Function 'Backspace
        If System.Math.Abs(KeyAscii) = 44 Then Exit Function 'comma 
        ' 48 to 57 are the codes of 0 to 9.
        If System.Math.Abs(KeyAscii) < 48 Or System.Math.Abs(KeyAscii) > 57 Then CheckAscii = 0 'Not a digit
    End Function
    ''' <summary>
    ''' Maps the unshifted AZERTY number row to digits and always appends to the end of the text,
    ''' not at the caret. When positif is True the minus key becomes 6, so no sign can be typed.
    ''' Otherwise the minus goes through CheckAscii.
    ''' </summary>
    Public Sub Gestion_Keypress(ByRef ee As System.Windows.Forms.KeyPressEventArgs, ByVal text1 As TextBox, ByVal positif As Boolean)
        Dim i As Integer
        i = Asc(ee.KeyChar)

        ' A fully selected field is cleared first so the key replaces it. An empty field also
        ' matches and is cleared with no effect.
        If text1.SelectionLength = text1.Text.Length Then text1.Clear()
        ' A period is stored as a comma, the decimal separator that CheckAscii accepts.
        If i = Asc(".") Then
            text1.Text = text1.Text + ","

            ' A start past the end puts the caret at the end. Handled keeps the original key from
            ' also being inserted.
            text1.SelectionStart = Len(text1.Text) + 1

            ee.Handled = True
        ElseIf i = Asc("&") Then
            text1.Text = text1.Text + "1"

            text1.SelectionStart = Len(text1.Text) + 1

            ee.Handled = True
        ElseIf i = Asc("é") Then
            text1.Text = text1.Text + "2"

            text1.SelectionStart = Len(text1.Text) + 1

            ee.Handled = True
        ElseIf i = Asc("""") Then
            text1.Text = text1.Text + "3"

            text1.SelectionStart = Len(text1.Text) + 1

            ee.Handled = True
        ElseIf i = Asc("'") Then
            text1.Text = text1.Text + "4"

            text1.SelectionStart = Len(text1.Text) + 1

            ee.Handled = True
        ElseIf i = Asc("(") Then
            text1.Text = text1.Text + "5"

            text1.SelectionStart = Len(text1.Text) + 1

            ee.Handled = True

        Else
            If positif Then
                If i = Asc("-") Then
                    text1.Text = text1.Text + "6"

                    text1.SelectionStart = Len(text1.Text) + 1

                    ee.Handled = True
                    Exit Sub
                End If
            End If
            If i = Asc("è") Then
                text1.Text = text1.Text + "7"

                text1.SelectionStart = Len(text1.Text) + 1

                ee.Handled = True
            ElseIf i = Asc("_") Then
                text1.Text = text1.Text + "8"

                text1.SelectionStart = Len(text1.Text) + 1
                ee.Handled = True
            ElseIf i = Asc("ç") Then
                text1.Text = text1.Text + "9"

                text1.SelectionStart = Len(text1.Text) + 1
                ee.Handled = True
            ElseIf i = Asc("à") Then
                text1.Text = text1.Text + "0"
                text1.SelectionStart = Len(text1.Text) + 1
                ee.Handled = True
            Else
                i = CheckAscii(i)

                ' A zero result suppresses every other key.
                If (i = 0) Then ee.Handled = True
            End If
        End If
    End Sub

End Module
