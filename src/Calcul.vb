' Sizes a reinforced-concrete footing for up to four load combinations, then chooses its bars or
' mesh, their end shapes and, on request, its settlement. Sbael is the entry point: it fills the
' diameter list and derives design strengths, then runs Calcul_Semel_ELU, which grows the plan and
' height until the soil stress and punching checks pass and computes steel per combination. It
' then runs Calcul_Semel_ELS for uplift and the fis factor, and finally the bar or mesh layout
' picked by geom and Type_acier. Nearly all data moves through module fields and shared variables
' such as a, b, h, d, lire and Icrochet, so each step reads what the step before it left. Any step
' may set lire to 1, and Sbael stops at its next check of it.
Option Strict Off
Option Explicit On
Module Calcul
	''' <summary>
	''' Per-combination arrays use slots 1 to 4, matching the combination index. calc(1, i) and
	''' calc(2, i) hold 1 or 2 for how Ferraillage_ELU treated the a and b directions. hld keeps the
	''' height found for each combination when choix is 7. d, fb, ft and fs are written by Sbael and
	''' Calc_Hauteur_Semel and read by most of the routines below.
	''' </summary>
	Dim asah#(4), asbh#(4), asa#(4), Asb#(4), calc#(2, 4), hld#(5), aext#, ar#, b8#, br#, d17#, d#, fb#, fs#, ft#, p1#, phi#, tau#(4), ts#, X#, xa#(4), xb#(4), xlam#
	Dim Adets#(11), nbar%
	Dim title As String = "Semelle superficielle BA : module de calcul"
	''' <summary>
	''' Fills dio(1) to dio(10) in ascending order: 0.006 up to 0.016 in steps of 0.002 for the
	''' first six, then four larger entries. The bar searches in Ferraillage_HA, Acier_repartition,
	''' Chainage_HA and Ferraillage_TS take the first entry whose area is enough, so the list must
	''' stay sorted. Sbael calls this before any of them.
	''' </summary>
	Sub ddio()
		Dim i As Integer
		For i = 1 To 6
			dio(i) = 0.006 + 0.002 * (i - 1)
		Next i
		dio(7) = 0.02
		dio(8) = 0.025
		dio(9) = 0.032
		dio(10) = 0.04
	End Sub

    ''' <summary>
    ''' Sets the module-wide Icrochet to 1, 2 or 3 from geom, Type_acier and, for mesh, calcc(cote).
    ''' Ferraillage_HA and Ferraillage_Crochet_TS read it right after the call to choose bent or
    ''' straight ends. For mesh it also overwrites the shared espmin with the spacing it looks up. A
    ''' path that matches no case leaves Icrochet as it was.
    ''' </summary>
    Private Sub Arret_barre(ByVal l#, ByVal phi#, ByVal ac#, ByVal cote As Integer, ByVal N_comb As Integer, ByVal ex() As Double)
        Dim h0#, n%, ntot#, pas#, Asp#, Tract#, Tap#, c#, pp#, d0#, dp#, lb#
        ' Hreel and espreel hold the same values as diam and esy in Ferraillage_TS, and Hlim
        ' matches esy in Ferraillage_Crochet_TS. NLit_TS indexes all of these tables, so they must
        ' stay aligned entry by entry.
        Dim Hreel() As Single = {5.5, 6, 7, 6, 7, 9, 8, 9, 7, 7, 9}
        Dim espreel() As Integer = {200, 150, 150, 100, 100, 150, 100, 100, 150, 100, 100}
        Dim Hlim() As Single = {5.5, 7, 7, 7, 7, 8, 8, 8, 7, 7, 9}
        Dim espLim() As Integer = {200, 300, 300, 300, 300, 300, 300, 200, 150, 100, 100}
        Select Case geom
            Case 1
                Select Case Type_acier
                    Case 1
                        Select Case calcc(cote)
                            Case 1 'granulat silico calcaire et section <=400 cm2
                                Select Case nbLit
                                    Case 1
                                        ' Only this branch reads Hlim and espLim, and only for
                                        ' cote 2. The other mesh branches use Hreel and espreel
                                        ' for both sides.
                                        If cote = 1 Then
                                            h0 = Hreel(NLit_TS(1))
                                            espmin = espreel(NLit_TS(1))
                                        Else
                                            h0 = Hlim(NLit_TS(1))
                                            espmin = espLim(NLit_TS(1))
                                        End If
                                        ' pas is 1000 divided by the spacing. At index 0, espmin =
                                        ' 200 gives pas = 5, and with h0 = 5.5 this gives Asp =
                                        ' 160 / 27.5 ≈ 5.82.
                                        pas = 1000 / espmin
                                        Asp = 160 / (pas * h0)
                                    Case 2
                                        ntot = 0
                                        ' With two layers the pas·h0 products of NLit_TS(2) and
                                        ' NLit_TS(3) are added before dividing. Indices 0 and 3
                                        ' give 5·5.5 + 10·6 = 87.5, so Asp = 160 / 87.5 ≈ 1.83.
                                        For n = 2 To 3
                                            If cote = 1 Then
                                                h0 = Hreel(NLit_TS(n))
                                                espmin = espreel(NLit_TS(n))
                                            Else
                                                h0 = Hlim(NLit_TS(n))
                                                espmin = espLim(NLit_TS(n))
                                            End If
                                            pas = 1000 / espmin
                                            ntot = ntot + (pas * h0)
                                        Next
                                        Asp = 160 / ntot
                                End Select
                                'détermination de la longueur d'ancrage voir 27/05/00
                                If calcc(1) = 1 And calcc(2) = 1 Then
                                    If cote = 1 Then
                                        Tract = Asp * ac * 4 * fe / (1.15 * a)
                                    Else
                                        Tract = Asp * ac * 4 * fe / (1.15 * b)
                                    End If
                                    Tap = 1.1 * ft
                                    ' Case clauses are tried in order. Tract above Tap gives 1,
                                    ' above half of Tap gives 2, and anything lower gives 3,
                                    ' except that a single layer is held at 2.
                                    Select Case Tract
                                        Case Is > Tap
                                            Icrochet = 1
                                        Case Is > 0.5 * Tap
                                            Icrochet = 2
                                        Case Else
                                            Icrochet = 3
                                            If nbLit = 1 Then Icrochet = 2
                                    End Select
                                Else 'presence d'acier de répartition dans la semelle
                                    If cote = 1 Then
                                        c = a : pp = pa : d0 = b
                                    Else
                                        c = b : pp = pb : d0 = a
                                    End If
                                    ' When the overhang (c - pp) / 2 is no more than h, Icrochet
                                    ' becomes 1 and Tract and dp keep their initial 0. With Asp
                                    ' set, the check below then yields 1 as well.
                                    If (c - pp) / 2 <= h Then
                                        Icrochet = 1
                                    Else
                                        ' dp is d capped at 1.5·(c/2 - 0.35·pp). For c = 2 and pp
                                        ' = 0.4 the cap is 1.5·0.86 = 1.29.
                                        If d <= 1.5 * (c / 2 - 0.35 * pp) Then
                                            dp = d
                                        Else
                                            dp = 1.5 * (c / 2 - 0.35 * pp)
                                        End If
                                        ' Takes the share of p(1, N_comb) lying beyond 0.35·pp
                                        ' from the centre. With c = 2 and pp = 0.4, Tract =
                                        ' p·1.72/4 = 0.43·p.
                                        Tract = p(1, N_comb) * (c - 0.7 * pp) / (2 * c)
                                    End If
                                    ' A failed bond check only shows a message. Icrochet is not
                                    ' changed and lire is not set, so the run goes on.
                                    If Tract <= 0.54 * d0 * dp * ft / Asp Then
                                        Icrochet = 1
                                    Else
                                        msg = "Le treillis soudé ne satisfait pas la condition d'adhérence."
                                        MsgBox(msg, MsgBoxStyle.Information, "Semelle : module de calcul")
                                    End If
                                End If
                            Case 2 'granulat silico calcaire ou section>400cm2
                                If cote = 1 Then
                                    c = a : pp = pa : d0 = b
                                Else
                                    c = b : pp = pb : d0 = a
                                End If
                                If (c - pp) / 2 <= h Then
                                    Icrochet = 1
                                Else
                                    If d <= 1.5 * (c / 2 - 0.35 * pp) Then
                                        dp = d
                                    Else
                                        dp = 1.5 * (c / 2 - 0.35 * pp)
                                    End If
                                    ' From 0.5·(c/2 + 0.35·pp) upward the whole load is used;
                                    ' below that, the load is spread over the reduced length c -
                                    ' 2·ex. With c = 2, pp = 0.4 and ex = 0.2, the limit is 0.57,
                                    ' so Tract = p/2·1.72/1.6 ≈ 0.54·p.
                                    If ex(N_comb) >= 0.5 * (c / 2 + 0.35 * pp) Then
                                        Tract = p(1, N_comb)
                                    Else
                                        Tract = p(1, N_comb) / 2 * (c - 0.7 * pp) / (c - 2 * ex(N_comb))
                                    End If
                                End If
                                'détermination de la longueur d'ancrage
                                Select Case nbLit
                                    ' In this branch Asp is computed after Tract, and only from
                                    ' Hreel and espreel, whatever the value of cote.
                                    Case 1
                                        h0 = Hreel(NLit_TS(1))
                                        espmin = espreel(NLit_TS(1))
                                        pas = 1000 / espmin
                                        Asp = 160 / (pas * h0)
                                    Case 2
                                        ntot = 0
                                        For n = 2 To 3
                                            h0 = Hreel(NLit_TS(n))
                                            espmin = espreel(NLit_TS(n))
                                            pas = 1000 / espmin
                                            ntot = ntot + (pas * h0)
                                        Next
                                        Asp = 160 / ntot
                                End Select
                                If Tract <= 0.54 * d0 * dp * ft / Asp Then
                                    Icrochet = 1
                                Else
                                    msg = "Le treillis soudé ne satisfait pas la condition d'adhérence."
                                    MsgBox(msg, MsgBoxStyle.Information, "Semelle : module de calcul")
                                End If
                        End Select
                    ' For bars the anchorage length is lb = phi·fe / (4·1.35·ft), raised by 30%
                    ' when Sism is 1. With phi = 0.012, fe = 500 and ft = 2.1, lb ≈ 0.529, or
                    ' 0.688 with Sism. Against l = 2, where l/4 = 0.5, both give Icrochet = 1.
                    Case 2
                        Tap = 1.35 * ft
                        lb = phi * fe / (4 * Tap)
                        If (Sism = 1) Then lb = 1.3 * lb
                        If (lb >= (l / 4)) Then
                            Icrochet = 1
                        Else
                            Icrochet = 2
                        End If
                End Select
            Case 2
                Select Case Type_acier
                    Case 1
                        Select Case calcc(cote)
                            Case 1
                                Select Case nbLit
                                    Case 1
                                        h0 = Hreel(NLit_TS(1))
                                        espmin = espreel(NLit_TS(1))
                                        pas = 1000 / espmin
                                        Asp = 160 / (pas * h0)
                                    Case 2
                                        ntot = 0
                                        For n = 2 To 3
                                            h0 = Hreel(NLit_TS(n))
                                            espmin = espreel(NLit_TS(n))
                                            pas = 1000 / espmin
                                            ntot = ntot + (pas * h0)
                                        Next
                                        Asp = 160 / ntot
                                End Select
                                'détermination de la longueur d'ancrage
                                Tract = Asp * ac * 4 * fe / (1.15 * a)
                                Tap = 1.35 * ft
                                Select Case Tract
                                    Case Is > Tap
                                        Icrochet = 1
                                    Case Is > 0.5 * Tap
                                        Icrochet = 2
                                    Case Else
                                        Icrochet = 3
                                        If nbLit = 1 Then Icrochet = 2
                                End Select
                            Case 2
                                ' When the overhang (a - Lvoile) / 2 is within h, Exit Sub returns
                                ' at once with Icrochet = 1.
                                If (a - Lvoile) / 2 <= h Then
                                    Icrochet = 1
                                    Exit Sub
                                Else
                                    If d <= 1.5 * (a / 2 - 0.35 * Lvoile) Then
                                        dp = d
                                    Else
                                        dp = 1.5 * (a / 2 - 0.35 * Lvoile)
                                    End If
                                    If ex(N_comb) >= 0.5 * (a / 2 + 0.35 * Lvoile) Then
                                        Tract = p(1, N_comb)
                                    Else
                                        Tract = p(1, N_comb) / 2 * (a - 0.7 * Lvoile) / (a - 2 * ex(N_comb))
                                    End If
                                    Select Case nbLit
                                        Case 1
                                            h0 = Hreel(NLit_TS(1))
                                            espmin = espreel(NLit_TS(1))
                                            pas = 1000 / espmin
                                            Asp = 160 / (pas * h0)
                                        Case 2
                                            ntot = 0
                                            For n = 2 To 3
                                                h0 = Hreel(NLit_TS(n))
                                                espmin = espreel(NLit_TS(n))
                                                pas = 1000 / espmin
                                                ntot = ntot + (pas * h0)
                                            Next
                                            Asp = 160 / ntot
                                    End Select
                                    ' The mapping here is the reverse of geom 1: meeting the limit
                                    ' 0.675·dp·ft/Asp gives 2, and exceeding it gives 1.
                                    If Tract <= 0.675 * dp * ft / Asp Then
                                        Icrochet = 2
                                    Else
                                        Icrochet = 1
                                    End If
                                End If
                        End Select
                    Case 2
                        Tap = 1.35 * ft
                        lb = phi * fe / (4 * Tap)
                        If (Sism = 1) Then lb = 1.3 * lb
                        ' Bars get three tiers here: lb of at least l/4 gives 1, at least l/8
                        ' gives 2, and shorter gives 3. With l = 2 and lb = 0.4, the l/4 test
                        ' (0.5) fails and the l/8 test (0.25) passes, so Icrochet is 2.
                        Select Case lb
                            Case Is >= l / 4
                                Icrochet = 1
                            Case Is >= l / 8
                                Icrochet = 2
                            Case Else
                                Icrochet = 3
                        End Select
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Entry point for one footing run. lire is the shared stop flag: it is reset to 0 here and set
    ''' to 1 by any step that fails or that the user declines. The order ddio, strengths, ELU, ELS,
    ''' steel, settlement matters because each step reads fields written by the step before it.
    ''' </summary>
    Sub Sbael(ByRef lire%)
        Dim eA#(4), eb#(4), atb0st#(4), i%, e#
        Call ddio()
        ' Clears the per-combination arrays first, so that a run stopped early leaves none of its
        ' values to the envelope in Calcul_Semel_ELU. hld is not cleared.
        ReDim asah(4), asbh(4), asa(4), Asb(4), calc(2, 4), tau(4)
        ' For fc = 25, gamaB = 1.5, fe = 500 and gamaS = 1.15, this gives fb ≈ 14.17, ft = 2.1,
        ' taul = 0.75 and fs ≈ 434.8.
        fb = 0.85 * fc / gamaB
        ft = 0.06 * fc + 0.6
        taul = 0.045 * fc / gamaB
        fs = fe / gamaS
        ' d17 is the gap between h and d, since Calc_Hauteur_Semel sets d = h - d17. With enr =
        ' 0.05, an h of 0.40 gives d = 0.34.
        d17 = enr + 0.01

        ' Only 90, 135 and 180 set xlam; any other angle1 keeps the value xlam already had.
        ' Ferraillage_HA resets xlam to 6 for itself, so these values reach the mesh end lengths
        ' in Ferraillage_Crochet_TS.
        If angle1 = 90 Then xlam = 15
        If angle1 = 135 Then xlam = 10
        If angle1 = 180 Then xlam = 5

        ' Détermination pour chaque Rpu de la Semelle
        lire = 0
        ' aL and bL are the upper limits for the growth loops in Calc_A_B_sans_moment and
        ' Calc_A_B_avec_moment. For the choices listed they are set to 15 times pa, pb or Lvoile,
        ' so pa = 0.3 gives aL = 4.5. Choices not listed keep the aL and bL already held.
        Select Case geom
            Case 1
                Select Case choix
                    Case 1 'Isolée sans débord
                        aL = 15 * pa : bL = 15 * pb
                    Case 2, 3 'Isolée avec debord simple ou double
                        bL = 15 * pb
                End Select
            Case 2
                Select Case choix
                    Case 1 'Applique avec débord simple
                        aL = 15 * Lvoile : bL = 1
                    Case 2, 3, 7 'Applique avec débord double
                        bL = 1
                End Select
            Case 3
                Select Case choix
                    Case 1 'Filante sans débord
                        aL = 15 * Lvoile : bL = 1
                    Case 2, 3, 7 'Filante avec débord simple
                        bL = 1
                End Select
        End Select

        ' eA and eb receive the eccentricities of each combination, and atb0st the shear steel.
        ' All three are local to this routine, so they start at 0 on each run.
        Call Calcul_Semel_ELU(lire, eA, eb, atb0st)

        If lire = 1 Then Exit Sub

        ' Calcul_Semel_ELS scales assa, assb, assah and assbh by fis, and may set lire when an
        ' eccentricity reaches half a side.
        Call Calcul_Semel_ELS(lire)


        If lire = 1 Then Exit Sub
        Select Case geom
            Case 1
                Select Case Type_acier
                    Case 1 'acier TS

                        Call Ferraillage_TS(assa, a, assb, lire, nasacomb, nasbcomb, eA, eb)
                        If lire = 1 Then Exit Sub
                        Call Fiche_de_ferraillage_poteau()
                    Case 2

                        'Appel de la Sub Ferraillage_HA() pour A
                        Call Ferraillage_HA(assa, a, b, nbarA, phiA, ilA, iretA, la, nasacomb, eA)
                        'Appel de la Sub Ferraillage_HA() pour B
                        Call Ferraillage_HA(assb, b, a, nbarB, phib, ilB, iretB, lb, nasbcomb, eA)

                        'Evaluation du tranchant
                        e = atb0st(1)
                        For i = 1 To 4
                            If atb0st(i) = 0 Then Exit For
                            If e < atb0st(i) Then e = atb0st(i)
                        Next i
                        If e <> 0 Then
                            Call Fiche_de_ferraillage_tranchant()
                        End If
                        ' Top steel in direction A is laid out when the ELU envelope needs it or
                        ' when shear steel is required.
                        If (assah <> 0) Or (e <> 0) Then Call Ferraillage_HA(assah, a, b, nbarAh, phiAh, ilAh, iretAh, lah, nasacomb, eA)
                        If assbh <> 0 Then Call Ferraillage_HA(assbh, b, a, nbarBh, phiBh, ilBh, iretBh, lbh, nasbcomb, eA)
                        Call Fiche_de_ferraillage_poteau()
                End Select
            Case 2
                Select Case Type_acier
                    Case 1 'acier TS

                        Call Ferraillage_TS(assa, a, assb, lire, nasacomb, nasbcomb, eA, eA)
                        If lire = 1 Then Exit Sub
                        ' With Attente set, the starter lengths are computed only when lcinf and
                        ' lcsup are both 0. Otherwise the values already held are kept, lc becomes
                        ' their sum and lc1 is set to 0.
                        If Attente Then
                            If lcinf = 0 And lcsup = 0 Then
                                Call Fiche_de_ferraillage_voile()
                            Else
                                lc2 = lcinf + lcsup
                                lc = lc2
                                lc1 = 0
                            End If
                        End If
                    Case 2 'acier HA
                        Call Ferraillage_HA(assa, a, b, nbarA, phiA, ilA, iretA, la, nasacomb, eA)
                        ' In geom 2, direction B gets distribution bars from Acier_repartition
                        ' instead of the layout in Ferraillage_HA.
                        Call Acier_repartition(assb, nbarB, phib, ilB, iretB, lb)

                        If Voile = 1 Then Call Fiche_de_ferraillage_voile()
                End Select
            Case 3
                Select Case Type_acier
                    Case 1 'acier TS  
                        ' geom 3 passes assb as the required area, and the geom 3 branch of
                        ' Ferraillage_TS counts single wires over A1 - 2·enr to reach it.
                        Call Ferraillage_TS(assb, a, assb, lire, nasacomb, nasbcomb, eA, eA)
                        If lire = 1 Then Exit Sub
                    Case 2
                        Call Chainage_HA(assb, nbarB, phib, ilB, iretB, lb)
                End Select
                If Attente Then
                    If lcinf = 0 And lcsup = 0 Then
                        Call Fiche_de_ferraillage_voile()
                    Else
                        lc2 = lcinf + lcsup
                        lc = lc2
                        lc1 = 0
                    End If
                End If
                ' Sets calcc to 1 on both sides after the geom 3 steel, replacing the envelope
                ' values from Calcul_Semel_ELU.
                calcc(1) = 1 : calcc(2) = 1 ' Renforts casi inexistant
        End Select
        'calcul du tassement
        If Tass Then Call Calcul_tassement()

    End Sub

    ''' <summary>
    ''' Sizes the footing for each ELU combination, then computes soil stress and steel for each
    ''' one. It then keeps the largest value of each quantity, with the number of the combination
    ''' that gave it. Combinations must be packed from slot 1, since the first p(1, i) of 0 ends
    ''' both loops.
    ''' </summary>
    Private Sub Calcul_Semel_ELU(ByRef lire As Integer, ByRef eA() As Double, ByRef eb() As Double, ByRef atb0st() As Double)
        Dim c#(4), d#(4), i%, S1#, pc#
        For i = 1 To 4
            If p(1, i) = 0 Then Exit For
            lire = 0
            ' Combination 1 starts from initial dimensions picked by geom and choix, where h = 0
            ' lets Calc_Hauteur_Semel compute the height. Each later combination starts from the
            ' previous one's result.
            If i = 1 Then
                Select Case geom
                    Case 1
                        'Attribution des valeurs initiales de géométrie
                        Select Case choix
                            Case 7
                                a = aL : b = bL : h = hL
                            Case 6
                                a = aL : b = bL : h = 0
                            Case 3, 5
                                a = aL : b = pb + 0.2 : h = 0
                            Case 1, 2, 4
                                a = pa + 0.2 : b = pb + 0.2 : h = 0
                        End Select
                    Case 2
                        Select Case choix
                            Case 1, 2
                                a = Lvoile + 0.2 : b = 1 : h = 0
                            Case 3
                                a = aL : b = 1 : h = 0
                            Case 7
                                a = aL : b = 1 : h = hL
                        End Select
                    Case 3
                        Select Case choix
                            Case 1, 2
                                a = Lvoile + 0.2 : b = 1 : h = 0
                            Case 3
                                a = Lvoile : b = 1 : h = 0
                            Case 7
                                a = aL : b = 1 : h = hL
                        End Select
                End Select
            Else
                ' With choix 7 the height found for the previous combination is carried over too;
                ' otherwise Calc_Hauteur_Semel recomputes h.
                a = c(i - 1) : b = d(i - 1)
                If choix = 7 Then h = hld(i - 1)
            End If
            Call Calc_Hauteur_Semel(lire)
            If lire = 1 Then Exit Sub
            ' A combination counts as having a moment when mty + hf·Hx or mx + hf·Hy is non-zero.
            ' Fiche_de_ferraillage_poteau and Fiche_de_ferraillage_voile use the same test.
            If Math.Abs(mty(1, i) + hf * Hx(1, i)) > 0 Or Math.Abs(mx(1, i) + hf * Hy(1, i)) > 0 Then
                Call Calc_A_B_avec_moment(lire, i, eA, eb)
            Else
                Call Calc_A_B_sans_moment(lire, i, eA, eb)
            End If
            ' If lire is 1 after sizing, this message is shown and the whole run stops before any
            ' steel is computed.
            If lire = 1 Then
                msg = "Les limites ou dimension(s) Imposée(s) à la semelle" _
                & vbCr & vbLf & "sont insuffisante(s) . La contrainte au sol n'est pas" _
                & vbCr & vbLf & "respectée . Modifiez les limites ou dimensions de la" _
                & vbCr & vbLf & "semelle ou changez la profondeur d'implantation !" _
                & vbCr & vbLf & "Cliquez sur la touche OK"
                MsgBox(msg, MsgBoxStyle.Information, "SEMELLE : module de calcul")
                Exit Sub
            End If
            ' Stores this combination's size in c and d before the punching loop below changes h.
            c(i) = a : d(i) = b
            If choix = 7 Then hld(i) = h

            Select Case geom
                Case 1
                    ' Raises h by 0.01 until tau(i) is within tol1·taul, then steps back once so
                    ' that h is the value at which the check passed. aext is a·b minus a rounded
                    ' rectangle around pa by pb at an offset of 5h/6. For a = b = 1.5, pa = pb =
                    ' 0.3 and h = 0.3: aext = 2.25 - 0.586 = 1.664, p1 ≈ 0.74·p, pc ≈ 2.142 and
                    ' tau ≈ 1.15·p.
                    Do
                        aext = a * b - (Math.PI * ((5 * h / 6) ^ 2) + pa * pb + 2 * pb * (5 * h / 6) + 2 * pa * (5 * h / 6))
                        pc = 2 * (pa + pb) + (Math.PI * h)
                        p1 = p(1, i) * (aext / (a * b))
                        tau(i) = p1 / (pc * h)
                        h = h + 0.01
                    Loop Until tau(i) <= tol1 * taul '*1,33 ou *c(1)
                    h = h - 0.01
                    ' With a fixed height (choix 7) this only checks. If punching needs more than
                    ' hL, lire is set and the run stops.
                    If choix = 7 Then
                        If h > hL Then
                            msg = "Hauteur de la semelle insuffisante pour satisfaire" _
                                & vbCr & vbLf & "la condition au poinçonnement !" _
                                & vbCr & vbLf & "Cliquez sur la touche Retour"
                            MsgBox(msg, MsgBoxStyle.Information, "SEMELLE : module de calcul")
                            lire = 1
                            Exit Sub
                        End If
                    End If
                Case 2
                    Do
                        ' Unit-length form: tau = p/(2h)·(1 - (Lvoile + 5h/3)/a). With a = 1.2,
                        ' Lvoile = 0.2 and h = 0.3, the bracket is 1 - 0.7/1.2 ≈ 0.417, so tau ≈
                        ' 0.69·p. geom 3 has no punching loop.
                        tau(i) = p(1, i) / (2 * h) * (1 - (Lvoile + (5 * h / 3)) / a)
                        h = h + 0.01
                    Loop Until tau(i) <= tol1 * taul
                    h = h - 0.01
                    If choix = 7 Then
                        If h > hL Then
                            msg = "Hauteur de la semelle insuffisante pour satisfaire" _
                                  & vbCr & vbLf & "la condition au poinçonnement !" _
                                  & vbCr & vbLf & "Cliquez sur la touche OK"
                            MsgBox(msg, MsgBoxStyle.Information, "SEMELLE : module de calcul")
                            lire = 1
                            Exit Sub
                        End If
                    End If
            End Select
        Next i
        ' At this point a, b and h are those left by the last combination sized above, so the
        ' stress and steel of every combination below use those dimensions. smax and nsmax record
        ' the largest ELU soil stress and the combination that gave it.
        smax = 0 : nsmax = 1
        For i = 1 To 4
            If p(1, i) = 0 Then Exit For
            Call Contrainte_Sol_ELU(i, S1, eA, eb)
            If smax < S1 Then
                smax = S1
                nsmax = i
            End If

            'Appel de la Sub Ferraillage_ELU()
            Call Ferraillage_ELU(lire, i, eA, eb, S1, atb0st)
        Next i

        'A - Determination de la section de beton par comparaison
        a = c(1) : b = d(1) : assa = asa(1) : assb = Asb(1) : taumax = tau(1)
        nacomb = 1 : nbcomb = 1 : nasacomb = 1 : nasbcomb = 1
        calcc(1) = calc(1, 1) ' valeur initiale des types de réponse à l'effort normal sur le calcul de la section d'acier
        calcc(2) = calc(2, 1)
        assah = asah(1) : assbh = asbh(1)
        nasahcomb = 1 : nasbhcomb = 1 : ntaumax = 1
        'A.1 - Determination de la section de beton par comparaison
        For i = 1 To 3
            If a < c(i + 1) Then a = c(i + 1) : nacomb = i + 1
            If b < d(i + 1) Then b = d(i + 1) : nbcomb = i + 1
            ' calcc follows the combination that gave the largest steel in each direction, so
            ' Arret_barre later uses that combination's centred or eccentric case.
            If assa < asa(i + 1) Then assa = asa(i + 1) : nasacomb = i + 1 : calcc(1) = calc(1, i + 1)
            If assb < Asb(i + 1) Then assb = Asb(i + 1) : nasbcomb = i + 1 : calcc(2) = calc(2, i + 1)
            If assah < asah(i + 1) Then assah = asah(i + 1) : nasahcomb = i + 1
            If assbh < asbh(i + 1) Then assbh = asbh(i + 1) : nasbhcomb = i + 1
            If taumax < tau(i + 1) Then taumax = tau(i + 1) : ntaumax = i + 1
        Next i
        Erase c, d
    End Sub

    ''' <summary>
    ''' Fills slot N_comb of asa, Asb, asah and asbh. It records in calc which direction was treated
    ''' as eccentric, and sets sigma_beton for the cases that compute it.
    ''' </summary>
    Private Sub Ferraillage_ELU(ByRef lire%, ByVal N_comb%, ByVal ea() As Double, ByVal eb() As Double, ByVal S1#, ByRef atb0st() As Double)
        'CALCUL DES ARMATURES
        Dim ac#, P0#, ms2#, ms3#                  'ac = section d'armature minimale réglementaire
        Select Case geom
            Case 1
                If ea(N_comb) = 0 And eb(N_comb) = 0 Then
                    'section d'acier appliquée en parfait centre
                    asa(N_comb) = p(1, N_comb) * (a - pa) / (8 * d * fs)
                    Asb(N_comb) = p(1, N_comb) * (b - pb) / (8 * d * fs)
                    calc(1, N_comb) = 1 : calc(2, N_comb) = 1
                    Exit Sub
                End If

                If ea(N_comb) = 0 Then
                    'calcul de la section d'acier dans la direction de B
                    calc(1, N_comb) = 1 : calc(2, N_comb) = 2
                    ' ms1 is taken at 0.35·pb inside the column edge. Below the limit 0.5·(b/2 +
                    ' 0.35·pb), pressure acts over b - 2·eb; above it, the whole load acts at
                    ' lever arm eb - 0.35·pb. With b = 2, pb = 0.4 and eb = 0.3, the limit is
                    ' 0.57, so ms1 = 0.86²·p/2.8 ≈ 0.264·p.
                    If eb(N_comb) <= 0.5 * (b / 2 + 0.35 * pb) Then
                        ms1(N_comb) = ((b / 2 - 0.35 * pb) ^ 2) * p(1, N_comb) / (2 * (b - 2 * eb(N_comb)))
                    Else
                        ms1(N_comb) = p(1, N_comb) * (eb(N_comb) - 0.35 * pb)
                    End If
                    Call Calcul_Poutre_BA(ms1(N_comb), a, Asb(N_comb))
                    ' ac is the minimum area: 0.0002 for fe = 400 and 0.00016 for fe = 500. Any
                    ' other fe leaves ac at 0, so no minimum applies.
                    Select Case fe
                        Case 400
                            ac = 0.0002
                        Case 500
                            ac = 0.00016
                    End Select
                    If Asb(N_comb) < ac Then Asb(N_comb) = ac

                    'calcul de la section d'acier dans la direction de A
                    asa(N_comb) = p(1, N_comb) * (a - pa) / (8 * d * fs)
                    If asa(N_comb) < ac Then asa(N_comb) = ac
                    ' The secondary direction also gets at least a fifth of the main direction's
                    ' area.
                    If asa(N_comb) < Asb(N_comb) / 5 Then asa(N_comb) = Asb(N_comb) / 5

                    'calcul de la longueur de l'appareil vo 25/05/00
                    Call Verification_Effort_Tranchant(b, pb, eb, pa, lire, N_comb, atb0st)

                    ' X = 3·(b/2 - eb) is the bearing length of a triangular pressure, so the
                    ' remaining b - X carries only the factored weight P0. With b = 2, eb = 0.5
                    ' and pb = 0.4: X = 1.5, b - X = 0.5, and the lever arm is 1 - 0.14 - 0.25 =
                    ' 0.61.
                    If Ferraillage_haut And eb(N_comb) > (b / 6) Then
                        X = 3 * (b / 2 - eb(N_comb))
                        P0 = (b - X) * 1.35 * (a * h * dsb + dss * a * (hf - h))
                        ms2 = P0 * (b / 2 - 0.35 * pb - (b - X) / 2)
                        Call Calcul_Poutre_BA(ms2, a, asbh(N_comb))
                    Else
                        asbh(N_comb) = 0
                        asah(N_comb) = 0
                    End If
                Else
                    ' Any case with a non-zero ea comes here, including when eb is also non-zero;
                    ' Contrainte_Sol_ELU has already shown a message for that case.
                    calc(1, N_comb) = 2 : calc(2, N_comb) = 1
                    If ea(N_comb) <= 0.5 * (a / 2 + 0.35 * pa) Then
                        ms1(N_comb) = ((a / 2 - 0.35 * pa) ^ 2) * p(1, N_comb) / (2 * (a - 2 * ea(N_comb)))
                    Else
                        ms1(N_comb) = p(1, N_comb) * (ea(N_comb) - 0.35 * pa)
                    End If
                    Call Calcul_Poutre_BA(ms1(N_comb), b, asa(N_comb))
                    Select Case fe
                        Case 400
                            ac = 0.0002
                        Case 500
                            ac = 0.00016
                    End Select
                    If asa(N_comb) < ac Then asa(N_comb) = ac
                    Asb(N_comb) = p(1, N_comb) * (b - pb) / (8 * d * fs)
                    If Asb(N_comb) < ac Then Asb(N_comb) = ac
                    If Asb(N_comb) < asa(N_comb) / 5 Then Asb(N_comb) = asa(N_comb) / 5

                    'calcul de la longueur de l'appareil voir 25/05/00
                    Call Verification_Effort_Tranchant(a, pa, ea, pb, lire, N_comb, atb0st)

                    If Ferraillage_haut And ea(N_comb) > a / 6 Then
                        X = 3 * (a / 2 - ea(N_comb))
                        P0 = (a - X) * 1.35 * (b * h * dsb + dss * b * (hf - h))
                        ms2 = P0 * (a / 2 - 0.35 * pa - (a - X) / 2)
                        ' sigma_beton is ms2 divided by the section modulus b·h²/6. It is also set
                        ' when top steel is not requested but ea exceeds a/6.
                        sigma_beton = ms2 / (b * h ^ 2 / 6)
                        Call Calcul_Poutre_BA(ms2, b, asah(N_comb))
                    Else
                        If ea(N_comb) > a / 6 Then
                            X = 3 * (a / 2 - ea(N_comb))
                            P0 = (a - X) * 1.35 * (b * h * dsb + dss * b * (hf - h))
                            ms2 = P0 * (a / 2 - 0.35 * pa - (a - X) / 2)
                            sigma_beton = ms2 / (b * h ^ 2 / 6)
                        End If
                        asbh(N_comb) = 0
                        asah(N_comb) = 0
                    End If
                End If
            Case 2
                If ea(N_comb) = 0 And eb(N_comb) = 0 Then
                    asa(N_comb) = p(1, N_comb) * (a - Lvoile) / (8 * d * fs)
                    ' Asb is asa divided by 5 and multiplied by a, then raised to ac if lower.
                    Asb(N_comb) = asa(N_comb) / 5 * a
                    Select Case fe
                        Case 400
                            ac = 0.0002
                        Case 500
                            ac = 0.00016
                    End Select
                    If Asb(N_comb) < ac Then Asb(N_comb) = ac
                    calc(1, N_comb) = 1 : calc(2, N_comb) = 1
                    Exit Sub
                Else
                    calc(1, N_comb) = 2 : calc(2, N_comb) = 1
                    If ea(N_comb) <= 0.5 * (a / 2 + 0.35 * Lvoile) Then
                        ms1(N_comb) = ((a / 2 - 0.35 * Lvoile) ^ 2) * p(1, N_comb) / (2 * (a - 2 * ea(N_comb)))
                    Else
                        ms1(N_comb) = p(1, N_comb) * (ea(N_comb) - 0.35 * Lvoile)
                    End If
                    ' The wall case is designed per unit length, so Calcul_Poutre_BA gets a width
                    ' of 1.
                    Call Calcul_Poutre_BA(ms1(N_comb), 1, asa(N_comb))
                    Asb(N_comb) = asa(N_comb) / 5 * a
                    Select Case fe
                        Case 400
                            ac = 0.0002
                        Case 500
                            ac = 0.00016
                    End Select
                    If Asb(N_comb) < ac Then Asb(N_comb) = ac

                    'calcul de la longueur de l'appareil voir 25/05/00
                    Call Verification_Effort_Tranchant(a, Lvoile, ea, 1, lire, N_comb, atb0st)
                    'calcul du moment avec la possibilité de soulèvement
                    If Ferraillage_haut And ea(N_comb) > (a / 6) Then
                        ' X = a - 2·ea is the bearing length. If it exceeds (a + Lvoile)/2, the
                        ' soil stress S1 on the excess gives ms3, which is subtracted from the
                        ' weight moment. With a = 2, Lvoile = 0.2 and ea = 0.35, X = 1.3 exceeds
                        ' 1.1, so ms3 = 0.2·S1.
                        X = a - 2 * ea(N_comb)
                        ms3 = 0
                        If X > ((a + Lvoile) / 2) Then ms3 = S1 * (X - ((a + Lvoile) / 2))
                        P0 = (a - Lvoile) * 1.35 * (b * h * dsb + dss * b * (hf - h)) / 2
                        ms2 = P0 * (a / 4 + 0.15 * Lvoile) - ms3 * (X / 2 - 0.25 * a - 0.1 * Lvoile)
                        sigma_beton = ms2 / (h ^ 2 / 6)
                        Call Calcul_Poutre_BA(ms2, 1, asah(N_comb))
                    Else
                        If ea(N_comb) > a / 6 Then
                            X = a - 2 * ea(N_comb)
                            ms3 = 0
                            If X > ((a + Lvoile) / 2) Then ms3 = S1 * (X - ((a + Lvoile) / 2))
                            P0 = (a - Lvoile) * 1.35 * (b * h * dsb + dss * b * (hf - h)) / 2
                            ms2 = P0 * (a / 4 + 0.15 * Lvoile) - ms3 * (X / 2 - 0.25 * a - 0.1 * Lvoile)
                            sigma_beton = ms2 / (h ^ 2 / 6)
                        Else
                            sigma_beton = 0
                        End If
                        asbh(N_comb) = 0
                        asah(N_comb) = 0
                    End If
                End If
            ' geom 3 sets only the minimum Asb and no steel in the other direction. Any fe other
            ' than 400 or 500 leaves Asb(N_comb) as cleared by Sbael.
            Case 3
                sigma_beton = 0
                Select Case fe
                    Case 400
                        Asb(N_comb) = 0.0002
                    Case 500
                        Asb(N_comb) = 0.00016
                End Select
                asa(N_comb) = 0
        End Select
    End Sub

    ''' <summary>
    ''' Rectangular section. ali is the reduced moment m/(la·fb·d²), bet is 1.25·(1 - √(1 - 2·ali)),
    ''' and the lever arm is (1 - 0.4·bet)·d. With m = 0.1, la = 1, fb = 14.17, d = 0.25 and fs =
    ''' 434.8: ali ≈ 0.113, bet ≈ 0.150 and sa ≈ 0.00098. When ali exceeds 0.5, Math.Sqrt gets a
    ''' negative argument and returns NaN.
    ''' </summary>
    Private Sub Calcul_Poutre_BA(ByVal m#, ByVal la#, ByRef sa#)
        Dim ali#, bet#
        ali = m / (la * fb * d ^ 2)
        bet = 1.25 * (1 - Math.Sqrt(1 - 2 * ali))
        sa = m / ((1 - 0.4 * bet) * d * fs)
    End Sub

    ''' <summary>
    ''' Beyond 0.25·(la + laa + d) of eccentricity, the whole load is the shear; otherwise a share
    ''' based on the reduced width is used. vulim is taken per metre for walls and over laaa + d
    ''' otherwise. Declining to continue sets lire = 1.
    ''' </summary>
    Private Sub Verification_Effort_Tranchant(ByVal la#, ByVal laa#, ByVal Ex() As Double, ByVal laaa#, ByRef lire%, ByVal N_comb%, ByRef atb0st() As Double)
        Dim msg1$, vreponse%
        ' With la = 2, laa = 0.4, d = 0.25 and Ex = 0.2, the limit 0.6625 is not reached, so Vu =
        ' p·1.35/3.2 ≈ 0.42·p.
        If Ex(N_comb) >= (0.25 * (la + laa + d)) Then
            Vu = p(1, N_comb)
        Else
            Vu = p(1, N_comb) * (la - laa - d) / (2 * (la - 2 * Ex(N_comb)))
        End If

        If geom = 2 Then
            vulim = 0.2 * d * fc / (gamaB * 2)
        Else
            vulim = 0.2 * (laaa + d) * d * fc / (gamaB * 2)
        End If
        If Vu < vulim Then
            ' A zero here tells Sbael that this combination needs no shear steel.
            atb0st(N_comb) = 0
        Else
            msg1 = "Nécessité d'acier d'effort tranchant dans la semelle." _
            & vbCr & vbLf & "Voulez-vous continuer le calcul (Oui/Non)?"
            vreponse = MsgBox(msg1, MsgBoxStyle.Information Or MsgBoxStyle.YesNo, "Semelle : module de calcul")
            If vreponse = vbNo Then
                lire = 1
                Exit Sub
            End If

            ' The shear steel is derived from vulim itself, not from Vu.
            atb0st(N_comb) = vulim * gamaS / (fe * d)
        End If
    End Sub

    ''' <summary>
    ''' Runs the ELS check for each combination, stopping at the first p(2, i) of 0. It then
    ''' multiplies the envelope steel by 1.1 when fis is 2 and by 1.5 when fis is 3. Ferraillage_TS
    ''' divides by the same factors before its anchorage checks, and the scaling is applied even
    ''' when a check has set lire.
    ''' </summary>
    Private Sub Calcul_Semel_ELS(ByRef lire%)
        Dim i As Integer
        For i = 1 To 4
            If p(2, i) = 0 Then Exit For
            Call Contrainte_Sol_ELS(i, lire)
        Next i

        If fis = 2 Then
            assa = 1.1 * assa
            assb = 1.1 * assb
            assah = 1.1 * assah
            assbh = 1.1 * assbh
        End If
        If fis = 3 Then
            assa = 1.5 * assa
            assb = 1.5 * assb
            assah = 1.5 * assah
            assbh = 1.5 * assbh
        End If
    End Sub

    ''' <summary>
    ''' Chooses a bar count and diameter for area ac across width b1, then the end shape and length
    ''' along A1. For each count in the range e1 to e2, set by the spacing bounds, it finds the
    ''' smallest diameter that reaches ac, and keeps the pair with the least total area. Results go
    ''' out through nbar, phi, il, iret and l, and the changes to espMax and xlam remain for the
    ''' rest of the run.
    ''' </summary>
    Private Sub Ferraillage_HA(ByVal ac#, ByVal A1#, ByVal b1#, ByRef nbar%, ByRef phi#, ByRef il#, ByRef iret#, ByRef l#, ByVal N_comb%, ByVal eA() As Double)
        Dim aux#, aux1$, aux2$, aux3$, aux4$, e1%, e2%, i%, j%, n%, S1#, S2#
        ' espMax is capped at 0.33, 0.25 or 0.2 for fis 1, 2 or 3, and the capped value stays in
        ' the shared field.
        Select Case fis
            Case 1
                If espMax > 0.33 Then espMax = 0.33
            Case 2
                If espMax > 0.25 Then espMax = 0.25
            Case 3
                If espMax > 0.2 Then espMax = 0.2
        End Select
        ' Int truncates, so b1 = 1 with espMax = 0.33 gives e1 = 3.
        e1 = Int(b1 / espMax) : e2 = Int(b1 / espmin)
        xlam = 6
        ' Areas above 0.01 let the search go up to dio(10); smaller areas stop at dio(8).
        If ac > 0.01 Then n = 10 Else n = 8
        aux = 0.1
        For j = e1 To e2
            i = 1
            ' i is incremented before use, so dio(1) is never tried. If no diameter up to n is
            ' enough, the loop leaves with S1 still from dio(n), and the check below rejects this
            ' count.
            Do
                i = i + 1
                If i > n Then Exit Do
                S1 = j * Math.PI * (dio(i) ^ 2) / 4
            Loop Until S1 >= ac
            ' aux starts at 0.1 as a none-found mark and ends as the smallest total. With ac =
            ' 0.0005, e1 = 3 and e2 = 10, the totals for counts 3 to 10 are 6.03e-4, 6.16e-4,
            ' 5.65e-4, 6.79e-4, 5.50e-4, 6.28e-4, 7.07e-4 and 5.03e-4, so 10 bars of 0.008 win.
            ' The strict < keeps the smaller count on a tie.
            If S1 >= ac And S1 < aux Then
                aux = S1
                nbar = j
                phi = dio(i)
            End If
        Next j
        ' The message reports what e2 bars of dio(n) would give. nbar, phi and the lengths are
        ' left unchanged.
        If aux = 0.1 Then
            S2 = e2 * (dio(n) ^ 2) / 4 * Math.PI
            aux1 = Format(ac * 10000, "#0.00")
            aux2 = Format(dio(n) * 1000, "#0")
            aux3 = Format(e2, "#0")
            aux4 = Format(S2 * 10000, "#0.00")
            msg = "Section" & aux1 & "cm2 Impossible à satisfaire" _
            & vbCr & vbLf & "avec " & aux3 & " Barres de " & aux2 & " mm ( " & aux4 & " cm2)" _
           & vbCr & vbLf & "Cliquez sur la touche OK"
            MsgBox(msg, MsgBoxStyle.Information, "SEMELLE : module de calcul")
        Else
            ' Arret_barre gets area 0 and cote 1. Its bar branches compare the anchorage length
            ' from phi with A1/4, and also A1/8 for geom 2.
            Call Arret_barre(A1, phi, 0, 1, N_comb, eA)
            ' Icrochet 2 or 3 gives straight bars of length A1 - 2·enr. Icrochet 1 adds two bends
            ' of angle1 and two returns of xlam·phi.
            If Icrochet >= 2 Then
                il = A1 - 2 * enr
                iret = 0
            Else
                aux = A1 - 2 * enr - 2 * (rm + 1) * phi + angle1 * Math.PI / 180 * (rm + 0.5) * phi * 2 + xlam * (phi) * 2
                ' Int(x·100 + 1)/100 rounds up to the next 0.01 and still adds 0.01 when x is
                ' exact: 2.013 gives 2.02 and 2.000 gives 2.01. iret is rounded to the nearest
                ' 0.01: xlam = 6 and phi = 0.012 give 0.072, which becomes 0.07.
                il = Int(aux * 100 + 1) / 100
                iret = xlam * phi
                iret = Int((iret * 100) + 0.5) / 100
            End If
            ' In the call for direction B, phi is bound to phib itself, so phib is already set and
            ' espb is computed. In the call for direction A, the branch depends on whatever phib
            ' held before.
            If phib > 0 Then
                ar = a - 2 * (enr + phiA) - phi
                espb = ar / (nbar - 1)
                ' Fix truncates the spacing to 0.001, so 0.2346 becomes 0.234.
                espb = Fix(espb * 1000) / 1000
            Else
                If geom = 1 Then
                    br = b - 2 * enr - phi
                Else
                    br = 1 - 2 * enr - phi
                End If
                espa = br / (nbar - 1)
                espa = Fix(espa * 1000) / 1000
            End If
            l = A1 - 2 * enr
        End If
    End Sub

    Private Sub Acier_repartition(ByVal ac#, ByRef nbar%, ByRef phi#, ByRef il#, ByRef iret#, ByRef l#)
        Dim i%, e1%, S1#
        ' The count is one more than Int(a/espMax), so a = 1.2 with espMax = 0.33 gives 4 bars.
        ' The diameter is the smallest one, from dio(2) up, whose total area reaches ac.
        e1 = Int(a / espMax) + 1
        i = 1
        Do
            i = i + 1
            S1 = e1 * Math.PI * (dio(i) ^ 2) / 4
        Loop While S1 < ac
        nbar = e1
        phi = dio(i)
        ' il and l are set to 1000 and iret to 0, as Chainage_HA does. espb then follows the same
        ' layout rule as Ferraillage_HA.
        il = 1000 : l = 1000 : iret = 0
        ar = a - 2 * (enr + phiA) - phi
        espb = ar / (nbar - 1)
        espb = Fix(espb * 1000) / 1000
    End Sub

    Private Sub Fiche_de_ferraillage_tranchant()
    End Sub

    Private Sub Fiche_de_ferraillage_poteau()
        Dim i As Integer
        ' moment is 1 if any ELU combination passes the same moment test as Calcul_Semel_ELU, and
        ' selects which set of lengths follows.
        moment = 0
        For i = 1 To 4
            If p(1, i) = 0 Then Exit For
            If Math.Abs(mty(1, i) + hf * Hx(1, i)) > 0 Or Math.Abs(mx(1, i) + hf * Hy(1, i)) > 0 Then moment = 1
        Next i
        If moment = 1 Then
            lc1 = 35 * Ha 'longueur du crochet
            ts = 1.35 * ft 'résistance de base de l'adhérence
            ' With Ha = 0.012, fe = 500 and ft = 2.1, lcsup is 0.529 in this branch and 0.317 in
            ' the Else branch.
            lcsup = Ha * fe / (4 * ts)  'bielle d'ancrage
            lcinf = h - enr - phiA - phib
        Else
            lc1 = 0
            lcsup = Ha * fe / (9 * ft)
            lcinf = 20 * Ha
            ' lcinf is capped at h - enr - phiA - phib, and when the cap applies lc1 takes 20·Ha.
            If lcinf > (h - enr - phiA - phib) Then
                lcinf = h - enr - phiA - phib
                lc1 = 20 * Ha
            End If
        End If
        lc2 = lcinf + lcsup
        ' Int(x·100 + 0.9)/100 rounds up to 0.01 unless the excess is below 0.001: 0.529 gives
        ' 0.53, and 0.5205 gives 0.52.
        lc2 = Int(lc2 * 100 + 0.9) / 100
        lc = lc1 + lc2
        nbha = nbag * nbap
    End Sub

    ''' <summary>
    ''' Same rules as Fiche_de_ferraillage_poteau but based on HAvoile, and lcinf, lcsup and lc1 are
    ''' each rounded before they are summed. It does not set nbha.
    ''' </summary>
    Private Sub Fiche_de_ferraillage_voile()
        Dim i As Integer
        moment = 0
        For i = 1 To 4
            If p(1, i) = 0 Then Exit For
            If Math.Abs(mty(1, i) + hf * Hx(1, i)) > 0 Or Math.Abs(mx(1, i) + hf * Hy(1, i)) > 0 Then moment = 1
        Next i
        If moment = 1 Then
            lc1 = 35 * HAvoile 'longueur du crochet
            ts = 1.35 * ft 'résistance de base de l'adhérence
            lcsup = HAvoile * fe / (4 * ts) 'bielle d'ancrage
            lcinf = h - enr - phiA - phib
        Else
            lc1 = 0
            lcsup = HAvoile * fe / (9 * ft)
            lcinf = 20 * HAvoile
            If lcinf > h - enr - phiA - phib Then
                lcinf = h - enr - phiA - phib
                lc1 = 20 * HAvoile
            End If
        End If
        lcinf = Int(lcinf * 100 + 0.9) / 100
        lcsup = Int(lcsup * 100 + 0.9) / 100
        lc2 = lcinf + lcsup
        lc1 = Int(lc1 * 100 + 0.9) / 100
        lc = lc1 + lc2
    End Sub

    ''' <summary>
    ''' ls is shown with three decimals and N_comb as a whole number. The box offers only OK, so the
    ''' run continues afterward.
    ''' </summary>
    Private Sub message_soulevement(ByVal N_comb%, ByVal ls#)
        Dim aux1$, aux2$
        aux1 = Format(ls, "#0.000")
        aux2 = Format(N_comb, "#0")
        msg = "La semelle est partiellement Soulevée sur:" & vbCr & vbLf & aux1 & " m" _
        & vbCr & vbLf & "Ce qui excede la valeur règlementaire en combinaison" _
        & vbCr & vbLf & "rare . Combinaison ELS n°: " & aux2 _
        & vbCr & vbLf & "Cliquez sur la touche Retour"
        MsgBox(msg, MsgBoxStyle.Information, title)
    End Sub

    ''' <summary>
    ''' Sets h from the overhangs unless choix 7 fixes it, then sets d = h - d17. A fixed h that is
    ''' too small, or for geom 2 larger than a - Lvoile, sets lire and stops the run.
    ''' </summary>
    Private Sub Calc_Hauteur_Semel(ByRef lire%)
        Dim hmini#, hmino#
        Select Case geom
            Case 1
                If choix = 7 Then
                    hmini = (a - pa) / 4
                    hmino = (b - pb) / 4
                    If hmini > hmino Then hmino = hmini
                    If h < hmino Then
                        msg = "La hauteur de la semelle est insuffisante pour considérer cette dernière" _
                            & vbCr & vbLf & "comme rigide. Les hypothèses de répartition des contraintes sous semelle" _
                            & vbCr & vbLf & "ne sont plus respectées (théorie de Meyerhoff)." _
                            & vbCr & vbLf & "Nous avons affaire à une semelle souple qui sort du cadre de calcul de ce" _
                            & vbCr & vbLf & "logiciel. Désolé !!!"
                        MsgBox(msg, MsgBoxStyle.Information, "SEMELLE : module de calcul")
                        lire = 1
                        Exit Sub
                    End If
                    d = h - d17
                Else
                    hmini = (a - pa) / 4
                    ' h is the larger of (a - pa)/4 and (b - pb)/4. Int(h·100 + 0.6)/100 then
                    ' rounds up once the remainder reaches 0.004: 0.325 gives 0.33, and 0.3235
                    ' gives 0.32.
                    h = (b - pb) / 4
                    If hmini > h Then h = hmini
                    h = Int(h * 100 + 0.6) / 100
                    d = h - d17
                End If
            Case 2
                If choix = 7 Then
                    hmini = (a - Lvoile) / 4
                    hmino = (a - Lvoile)
                    If h > hmino Then
                        msg = "La hauteur de la semelle est trop importante." _
                                & vbCr & vbLf & "Réduisez là !!!"
                        MsgBox(msg, MsgBoxStyle.Information, "SEMELLE : module de calcul")
                        lire = 1
                        Exit Sub
                    End If
                    If h < hmini Then
                        msg = "La hauteur de la semelle est insuffisante pour considérer cette dernière" _
                            & vbCr & vbLf & "comme rigide. Les hypothèses de répartition des contraintes sous semelle" _
                            & vbCr & vbLf & "ne sont plus respectées (théorie de Meyerhoff)." _
                            & vbCr & vbLf & "Nous avons affaire à une semelle souple qui sort du cadre de calcul de ce" _
                            & vbCr & vbLf & "logiciel. Désolé !!!"
                        MsgBox(msg, MsgBoxStyle.Information, "SEMELLE : module de calcul")
                        lire = 1
                        Exit Sub
                    End If
                    d = h - d17
                Else
                    ' Here d17 is added on top of a quarter of the overhang: a = 1.2, Lvoile = 0.2
                    ' and d17 = 0.06 give 0.31.
                    h = (a - Lvoile) / 4 + d17
                    h = Int(h * 100 + 0.6) / 100
                    d = h - d17
                End If
            Case 3
                If choix = 7 Then
                    hmini = a - Lvoile
                    If h < hmini Then
                        msg = "La hauteur de semelle est insuffisante pour justifier" _
                                & vbCr & vbLf & "l'absence d'armatures. Modifiez la hauteur."
                        MsgBox(msg, MsgBoxStyle.Information, "SEMELLE : module de calcul")
                        lire = 1
                        Exit Sub
                    End If
                Else
                    ' geom 3 takes h as the full a - Lvoile, the same bound the fixed-height
                    ' branch checks.
                    h = a - Lvoile
                    h = Int(h * 100 + 0.6) / 100
                    d = h - d17
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Computes the ELU soil stress S1 for one combination over the effective area. Each eccentric
    ''' side is reduced by twice its eccentricity, and the weight P0 times ELU is added to the load.
    ''' Eccentricities are stored in ea and eb for later steps. Half a side or more sets S1 to 100,
    ''' and eccentricity in both directions for geom 1 only shows a message, leaving S1 as the
    ''' caller passed it.
    ''' </summary>
    Private Sub Contrainte_Sol_ELU(ByVal N_comb As Integer, ByRef S1 As Double, ByRef ea() As Double, ByRef eb() As Double)
        Dim msg1$, P0#, reponse%, x1$
        Call Poids_Beton_Sol(P0)

        ea(N_comb) = Math.Abs((mty(1, N_comb) + hf * Hx(1, N_comb)) / p(1, N_comb))
        Select Case geom
            Case 1
                eb(N_comb) = Math.Abs((mx(1, N_comb) + hf * Hy(1, N_comb)) / p(1, N_comb))
                Select Case ea(N_comb)
                    Case 0
                        Select Case eb(N_comb)
                            Case 0
                                S1 = (P0 * ELU + p(1, N_comb)) / (a * b)
                            Case Is >= (b / 2)
                                S1 = 100
                            Case Else
                                ' With a = 1.5, b = 2 and eb = 0.3, the load is spread over
                                ' 1.5·1.4 = 2.1.
                                S1 = (p(1, N_comb) + P0 * ELU) / (a * (b - 2 * eb(N_comb)))
                        End Select
                    Case Is >= (a / 2)
                        S1 = 100
                    Case Else
                        Select Case eb(N_comb)
                            Case 0
                                S1 = (p(1, N_comb) + P0 * ELU) / (b * (a - 2 * ea(N_comb)))
                            Case Is >= (b / 2)
                                S1 = 100
                            Case Else
                                msg1 = "Charge normale excentré suivant les 2 côtes" _
                                & vbCr & vbLf & "Non permis par cette version logicielle"
                                MsgBox(msg1, MsgBoxStyle.Critical, title)
                        End Select
                End Select
            Case 2
                Select Case ea(N_comb)
                    Case 0
                        S1 = (P0 * ELU + p(1, N_comb)) / a
                    Case Is >= (a / 2)
                        S1 = 100
                    Case Else
                        S1 = (p(1, N_comb) + P0 * ELU) / (a - 2 * ea(N_comb))
                End Select
            Case 3
                ' geom 3 leaves the eccentricity out of the stress. Above 0.05 it only asks the
                ' user, and answering No returns with S1 unchanged.
                If ea(N_comb) > 0.05 Then
                    x1 = Format(ea(N_comb) * 100, "##0.0")
                    msg1 = "Vous avez une excentricité de " & x1 & " cm pour la combinaison " _
                            & N_comb & vbCr & vbLf & "Voulez-vous continuer ?"
                    reponse = MsgBox(msg1, MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo, title)
                    If reponse = vbNo Then Exit Sub
                End If
                S1 = (P0 * ELU + p(1, N_comb)) / a
        End Select
    End Sub

    ''' <summary>
    ''' ELS check for one combination. The eccentricities include P0 times ELS, and reaching half a
    ''' side sets lire to 1 without a message. Otherwise the compressed length 3·(side/2 - e) is
    ''' compared with psic times the side, where psic is 0.75 when comb(2, N_comb) is 1 and 1
    ''' otherwise; a shorter length is reported as uplift.
    ''' </summary>
    Private Sub Contrainte_Sol_ELS(ByVal N_comb As Integer, ByRef lire As Integer)
        Dim ea, eb, ls, P0, psi, psi1, psic As Double 'psi le coeff de comb à l'ELS
        psi = 0.75 : psi1 = 1
        If comb(2, N_comb) = 1 Then
            psic = psi
        Else
            psic = psi1
        End If
        Call Poids_Beton_Sol(P0)

        ea = Math.Abs((mty(2, N_comb) + hf * Hx(2, N_comb)) / (p(2, N_comb) + P0 * ELS))
        eb = Math.Abs((mx(2, N_comb) + hf * Hy(2, N_comb)) / (p(2, N_comb) + P0 * ELS))
        If ea = 0 And eb = 0 Then Exit Sub
        If ea >= (a / 2) Or eb >= (b / 2) Then
            lire = 1
        Else
            ' Only one direction is checked: a non-zero ea takes the a side and eb is not used.
            ' With b = 2 and eb = 0.5, xb = 1.5, so there is no message for psic = 0.75, but with
            ' psic = 1 a lifted length of 0.5 is shown.
            If ea = 0 Then
                xb(N_comb) = 3 * (b / 2 - eb)
                xa(N_comb) = a
                If xb(N_comb) < (psic * b) Then
                    ls = b - xb(N_comb)
                    Call message_soulevement(N_comb, ls)
                End If
            Else
                xa(N_comb) = 3 * (a / 2 - ea)
                xb(N_comb) = b
                If xa(N_comb) < (psic * a) Then
                    ls = a - xa(N_comb)
                    Call message_soulevement(N_comb, ls)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' P0 is dsb times (aux1 + aux2) plus dss times the rest of the a·b·hf block. For geom 2 and 3,
    ''' aux1 uses Lvoile over unit length. P0 depends on h, so the sizing loops recompute h before
    ''' each stress.
    ''' </summary>
    Private Sub Poids_Beton_Sol(ByRef P0 As Double)
        Dim aux1#, aux2#
        Select Case geom
            Case 1
                aux1 = pa * pb * (hf - h)
                aux2 = a * b * h
                P0 = dsb * (aux1 + aux2) + dss * (a * b * hf - aux1 - aux2)
            Case 2, 3
                aux1 = Lvoile * 1 * (hf - h)
                aux2 = a * b * h
                P0 = dsb * (aux1 + aux2) + dss * (a * b * hf - aux1 - aux2)
        End Select
    End Sub

    Private Sub Calc_A_B_sans_moment(ByRef lire%, ByVal N_comb%, ByRef eA() As Double, ByRef eb() As Double)
        Dim Ssol, Qu As Double
        ' Qu is 4/3·tol1 when comb(1, N_comb) is 1 and tol1 otherwise; the stress must not exceed
        ' Qu·q.
        If comb(1, N_comb) = 1 Then Qu = 4 * tol1 / 3 Else Qu = tol1
        Call Contrainte_Sol_ELU(N_comb, Ssol, eA, eb)
        Select Case geom
            Case 1
                Select Case choix
                    'Profil isolé quelconque
                    Case 6, 7
                        Call Contrainte_Sol_ELU(N_comb, Ssol, eA, eb)
                        If Ssol > Qu * q Then lire = 1
                        Exit Sub
                    Case Else
                        ' Grows the plan by 0.05 per step, recomputing h and then the stress each
                        ' time, since P0 and the effective area both change. choix 1 grows both
                        ' sides with no bound, 2 caps a at aL, 3 pins a to aL and grows b, and 4
                        ' and 5 set lire once their limits are reached.
                        Do While Ssol > Qu * q
                            Select Case choix
                                Case 1
                                    a = a + 0.05 : b = b + 0.05
                                Case 2
                                    a = a + 0.05 : b = b + 0.05
                                    If a > aL Then a = aL
                                Case 3
                                    a = aL : b = b + 0.05
                                Case 4
                                    If a = aL And b = bL Then lire = 1 : Exit Sub
                                    a = a + 0.05 : b = b + 0.05
                                    If a > aL Then a = aL
                                    If b > bL Then b = bL
                                Case 5
                                    If b = bL Then lire = 1 : Exit Sub
                                    b = b + 0.05
                                    If b > bL Then b = bL
                            End Select
                            Call Calc_Hauteur_Semel(lire)
                            Call Contrainte_Sol_ELU(N_comb, Ssol, eA, eb)
                        Loop
                End Select
            Case 2, 3
                Select Case choix
                    Case 3, 7 'Applique double debord//Filante double debord
                        If Ssol > Qu * q Then lire = 1
                        Exit Sub
                    Case Else 'applique et filante simple
                        ' For geom 2 and 3 only a grows: without a bound for choix 1, and up to aL
                        ' for choix 2, which sets lire once a equals aL.
                        Do While Ssol > Qu * q
                            Select Case choix
                                Case 1
                                    a = a + 0.05
                                Case 2
                                    If a = aL Then lire = 1 : Exit Sub
                                    a = a + 0.05
                                    If a > aL Then a = aL
                            End Select
                            Call Calc_Hauteur_Semel(lire)
                            Call Contrainte_Sol_ELU(N_comb, Ssol, eA, eb)
                        Loop
                        Exit Sub
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Searches a grid for the smallest a·b·h that meets the soil stress. a steps by 0.05 up to aL,
    ''' and for each a, b restarts at b8 and steps by 0.05 up to bL. Only the first passing b for
    ''' each a is compared by volume, and S starts at 10000 as a none-yet mark.
    ''' </summary>
    Private Sub Calc_A_B_avec_moment(ByRef lire%, ByVal n_comb%, ByRef eA() As Double, ByRef eb() As Double)
        Dim a1#, ba#, ba1#, Qu#, S#
        If comb(1, n_comb) = 1 Then Qu = 4 * tol1 / 3 Else Qu = tol1
        Select Case choix
            Case 6, 7
                Call Contrainte_Sol_ELU(n_comb, ba1, eA, eb)
                If ba1 > Qu * q Then lire = 1
                Exit Sub
            Case 1 To 5
                'initialisation A et B à grande valeur
                S = 10000
                b8 = b
                Do
                    b = b8
                    ' For choix 3 and 5, a is pinned to aL, so the outer loop makes a single pass.
                    If choix = 3 Or choix = 5 Then a = aL
                    Do
                        Call Calc_Hauteur_Semel(lire)
                        Call Contrainte_Sol_ELU(n_comb, ba1, eA, eb)
                        If ba1 <= Qu * q Then
                            '2-e- Déterminer S, la surface de base de la semelle
                            If a * b * h < S Then
                                S = a * b * h
                                a1 = a
                                ba = b
                                Exit Do
                            End If
                        End If
                        b = b + 0.05
                    Loop While b <= bL
                    ' If a has reached aL and the last b still fails the stress, the outer search
                    ' stops.
                    If (ba1 > Qu * q) And (a = aL) Then Exit Do
                    a = a + 0.05
                Loop While a <= aL

                ' Failure is reported only if no size ever passed and the last stress is too high.
                If S = 10000 And ba1 > Qu * q Then
                    lire = 1
                    Exit Sub
                End If
                ' Restores the best pair found, then recomputes the stress and the height for it.
                a = a1 : b = ba
                Call Contrainte_Sol_ELU(n_comb, ba1, eA, eb)
                Call Calc_Hauteur_Semel(lire)
        End Select
    End Sub

    ''' <summary>
    ''' Takes two bars of the smallest diameter, from dio(2) up, whose combined area reaches ac. il
    ''' and l are set to 1000 and iret to 0.
    ''' </summary>
    Private Sub Chainage_HA(ByVal ac#, ByRef nbar%, ByRef phi#, ByRef il#, ByRef iret#, ByRef l#)
        Dim i%, S2#
        i = 1
        Do
            i = i + 1
            S2 = 2 * Math.PI * (dio(i) ^ 2) / 4
        Loop While S2 < ac
        nbar = 2
        phi = dio(i)
        il = 1000 : l = 1000 : iret = 0
    End Sub

    ''' <summary>
    ''' Chooses welded-mesh entries from index tables: a single entry first, then a pair if needed.
    ''' The chosen indices go to NLit_TS and the layer count to nbLit, which Arret_barre and
    ''' Ferraillage_Crochet_TS then use for the anchorage and end lengths.
    ''' </summary>
    Private Sub Ferraillage_TS(ByVal ac#, ByVal A1#, ByVal Asb#, ByRef lire%, ByVal nasacomb%, ByVal nasbcomb%, ByVal ea() As Double, ByVal eb() As Double)
        'trouvée dans documentation métres linéaires treillis soudé banché
        Dim tap(2) As Boolean
        Dim Atstt1#, c$, D1#, dk#, DS#, e1#, ei#
        Dim diam() As Single = {5.5, 6, 7, 6, 7, 9, 8, 9, 7, 7, 9}
        Dim esy() As Integer = {200, 150, 150, 100, 100, 150, 100, 100, 150, 100, 100}
        'espacement selon l'axe y
        Dim i%, j%, k%, l#, L1#, n1#, n2%, pas#, S1#, Smt#, Smy#
        ' diam, esy, phy and Psy are read at the same index, so entry k of each table describes
        ' the same mesh.
        Dim phy() As Single = {1.19, 1.88, 2.57, 2.83, 3.85, 4.24, 5.03, 6.36, 2.57, 3.85, 6.36} 'section réelle d'acier
        'pour un décimètre d'espacement
        Dim Psy() As Single = {1.19, 1.28, 1.28, 1.28, 1.28, 1.68, 1.68, 2.51, 2.57, 3.85, 6.36}
        Dim reponse As Integer = 0
        Select Case geom
            Case 1
                tap(1) = False : tap(2) = False
                Smt = 0 : Smy = 0 : S1 = 0
                nbLit = 1 : e1 = 1
                ' ac and Asb are divided by the width for the search and multiplied back after it.
                ac = ac / b : Asb = Asb / a
                i = 0
                ' Takes the first index whose phy and Psy, both divided by 10000, exceed the
                ' needs. Reaching i = 11 stops the scan, and the test below decides whether the
                ' result is enough. i ends one past the chosen index, hence NLit_TS(1) = i - 1.
                Do
                    Atstt1 = phy(i) / 10000.0 : pas = esy(i) / 1000 : D1 = diam(i) / 1000
                    Smt = Psy(i) / 10000.0 : i = i + 1
                    If i = 11 Then Exit Do
                Loop Until Atstt1 > ac And Smt > Asb
                ' With no single entry enough, the user may go on with two layers, where e1 = 0
                ' marks that choice, or stop with lire = 1.
                If Atstt1 < ac Or Smt < Asb Then
                    tap(1) = False
                    If nbLit = 1 And tap(1) = False Then
                        msg = "Vous avez spécifié une solution à 1 lit, or, aprés calcul," & vbCr & vbLf & "2 lits de TS sont nécessaires. Voulez-vous continuer le calcul avec 2 lits " _
                        & vbCr & vbLf & "(réponse=Oui) ou revenir aux données de calcul (réponse=Non) ?"
                        reponse = MsgBox(msg, MsgBoxStyle.Information Or MsgBoxStyle.YesNo, "Module de calcul")
                        If reponse = vbYes Then
                            e1 = 0 : nbLit = 2
                        Else
                            lire = 1
                            Exit Sub
                        End If
                    End If
                Else
                    If Atstt1 > ac And Smt > Asb Then tap(1) = True : e1 = Atstt1 : NLit_TS(1) = i - 1
                End If
                If nbLit = 2 Then
                    ' For each first-layer index i, the second layer scans upward from the same
                    ' index for the first j whose sums cover both needs. Among passing pairs, the
                    ' one with the smallest phy sum is kept, starting from ei = 0.1.
                    i = 0 : ei = 0.1
                    Do 'Lit 2
                        Atstt1 = phy(i) / 10000.0 : pas = esy(i) / 1000 : D1 = diam(i) / 1000
                        Smy = Psy(i) / 10000.0 : i = i + 1 : j = i - 1
                        Do 'Lit 3
                            L1 = phy(j) / 10000.0 : n1 = diam(j) / 1000 : espMax = esy(j) / 1000
                            S1 = Psy(j) / 10000.0 : j = j + 1
                            If j = 11 Then Exit Do
                        Loop Until Atstt1 + L1 > ac And Smy + S1 > Asb
                        If Atstt1 + L1 > ac And Smy + S1 > Asb Then
                            tap(2) = True
                            If Atstt1 + L1 < ei Then ei = Atstt1 + L1 : NLit_TS(2) = i - 1 : NLit_TS(3) = j - 1
                        End If
                    Loop While i < 11
                    If tap(2) = False Then
                        ' c quotes ac, or Asb if that one is short, multiplied by 10000.
                        If Atstt1 + L1 < ac Then c = Format(ac * 10000, "#####.00")
                        If Smy + S1 < Asb Then c = Format(Asb * 10000, "#####.00")
                        msg = "La section d'acier requise (" & c & " cm²) est trop importante et ne" _
                                                & vbCr & vbLf & "peut être couverte avec 2 lits d'acier"
                        MsgBox(msg, MsgBoxStyle.Information, "Module de calcul")
                        lire = 1
                        Exit Sub
                    End If
                    If e1 < ei Then
                        tap(1) = False : tap(2) = True
                        nbLit = 2
                        ' The swap puts the second-scan index in NLit_TS(2) and the first in
                        ' NLit_TS(3).
                        k = NLit_TS(2) : NLit_TS(2) = NLit_TS(3) : NLit_TS(3) = k
                    Else
                        tap(1) = True : tap(2) = False
                        nbLit = 1
                    End If
                End If
                ac = ac * b : Asb = Asb * a
                ' Divides out the fis factor applied by Calcul_Semel_ELS, so Arret_barre works on
                ' the unscaled areas. l is the local still at 0 and is passed as phi, which
                ' Arret_barre reads only in its bar branches.
                If fis = 2 Then ac = ac / 1.1 : Asb = Asb / 1.1
                If fis = 3 Then ac = ac / 1.5 : Asb = Asb / 1.5
                Call Arret_barre(a, l, ac, 1, nasacomb, ea)
                ' Direction A writes ilA, iretA and la, with the second layer going into the B
                ' fields; direction B then writes into the TS fields. Each Arret_barre must run
                ' right before its Ferraillage_Crochet_TS, because Icrochet is shared.
                Call Ferraillage_Crochet_TS(ilA, iretA, la, a, ilB, iretB, lb, lire)

                If lire = 1 Then Exit Sub

                Call Arret_barre(b, l, Asb, 2, nasbcomb, eb)

                Call Ferraillage_Crochet_TS(ilATS, iretATS, laTS, b, ilBTS, IretBTS, lbTS, lire)

                If lire = 1 Then Exit Sub

            Case 2
                tap(1) = False : tap(2) = False
                Smt = 0 : Smy = 0 : S1 = 0
                nbLit = 1 : e1 = 1
                i = 0
                ' geom 2 scans only indices 0 to 7 and compares phy with ac as given, with no
                ' width division. Smt keeps Psy unscaled.
                Do
                    Atstt1 = phy(i) / 10000.0 : pas = esy(i) / 1000 : D1 = diam(i) / 1000
                    Smt = Psy(i) : i = i + 1
                Loop While Atstt1 < ac And i < 8
                If Atstt1 < ac Then
                    tap(1) = False
                    If nbLit = 1 And tap(1) = False Then
                        msg = "Vous avez spécifié une solution à 1 lit, or, aprés calcul," & vbCr & vbLf & "2 lits de TS sont nécessaires. Voulez-vous continuer le calcul avec 2 lits " _
                        & vbCr & vbLf & "(réponse=Oui) ou revenir aux données de calcul (réponse=Non) ?"
                        reponse = MsgBox(msg, MsgBoxStyle.Information Or MsgBoxStyle.YesNo, "Module de calcul")
                        If reponse = vbYes Then
                            e1 = 0 : nbLit = 2
                        Else
                            lire = 1
                            Exit Sub
                        End If
                    End If
                Else
                    tap(1) = True : e1 = Atstt1 : NLit_TS(1) = i - 1
                End If
                If nbLit = 2 Then
                    i = 0 : ei = 0.1
                    Do 'Lit 2
                        Atstt1 = phy(i) / 10000.0 : pas = esy(i) / 1000 : D1 = diam(i) / 1000
                        Smy = Psy(i) : i = i + 1 : j = i - 1
                        Do 'Lit 3
                            L1 = phy(j) / 10000.0 : n1 = diam(j) / 1000 : espMax = esy(j) / 1000
                            S1 = Psy(j) : j = j + 1
                            If j = 8 Then Exit Do
                        Loop Until Atstt1 + L1 > ac
                        If Atstt1 + L1 > ac Then
                            tap(2) = True
                            If Atstt1 + L1 < ei Then ei = Atstt1 + L1 : NLit_TS(2) = i - 1 : NLit_TS(3) = j - 1
                        End If
                    Loop While i < 8
                    If tap(2) = False Then
                        c = Format(ac * 10000, "#####.00")
                        msg = "La section d'acier requise (" & c & " cm²) est trop importante et ne" _
                                                & vbCr & vbLf & "peut être couverte avec 2 lits d'acier"
                        MsgBox(msg, MsgBoxStyle.OkOnly, "Module de calcul")
                        lire = 1
                        Exit Sub
                    End If
                    If e1 < ei Then
                        tap(1) = False : tap(2) = True
                        nbLit = 2
                    Else
                        tap(1) = True : tap(2) = False
                        nbLit = 1
                    End If
                End If
                If nbLit = 1 Then
                    ' If the mesh's Psy times a, divided by 10000, is below Asb, one extra bar is
                    ' added. It takes the smallest dio, from dio(1) up, that brings the total up
                    ' to Asb.
                    If Smt * a / 10000 < Asb Then
                        i = 0
                        Do
                            i = i + 1
                            Atstt1 = Smt * a / 10000 + Math.PI * (dio(i) ^ 2) / 4
                        Loop While Atstt1 < Asb
                        nbarB = 1
                        phib = dio(i)
                    End If
                Else
                    If (S1 + Smy) * a / 10000 < Asb Then
                        i = 0
                        Do
                            i = i + 1
                            Atstt1 = (S1 + Smy) * a / 10000 + Math.PI * (dio(i) ^ 2) / 4
                        Loop While Atstt1 < Asb
                        nbarB = 1
                        phib = dio(i)
                    End If
                End If
                Call Arret_barre(A1, l, ac, 1, nasacomb, ea)
                Call Ferraillage_Crochet_TS(ilA, iretA, la, a, ilB, iretB, lb, lire)
                If lire = 1 Then Exit Sub
            ' Lays out a chain over A1 - 2·enr: n2 = CInt(length/spacing) + 1 wires of diam(i),
            ' trying indices 0 to 8 until the area reaches ac. CInt rounds halves to even, so a
            ' quotient of exactly 4.5 gives 4 and n2 = 5.
            Case 3 'Chainage
                i = 0 : dk = diam(i) / 1000 : DS = esy(i) / 1000
                A1 = A1 - 2 * enr
                n2 = CInt(A1 / DS) + 1
                Atstt1 = n2 * Math.PI * (dk ^ 2) / 4
                nbarB = n2 : phib = dk : iretB = 0 : ilB = 0 : lb = 0
                Do While Atstt1 < ac
                    i = i + 1
                    If i > 8 Then Exit Do
                    dk = diam(i) / 1000 : DS = esy(i) / 1000
                    n2 = CInt(A1 / DS) + 1
                    Atstt1 = n2 * Math.PI * (dk ^ 2) / 4
                    nbarB = n2
                    phib = dk
                    iretB = 0
                    ilB = 0
                    lb = 0
                Loop
                NLit_TS(1) = i
        End Select
    End Sub

    ''' <summary>
    ''' Sets il, iret and l for the first layer, and il1, iret1 and l1 for the second, from Icrochet
    ''' and nbLit. Diameters come from esa when A1 equals a and from esy otherwise, indexed by
    ''' NLit_TS, and are written to the module field phi.
    ''' </summary>
    Private Sub Ferraillage_Crochet_TS(ByRef il#, ByRef iret#, ByRef l#, ByVal A1#, ByRef il1#, ByRef iret1#, ByRef l1#, ByRef lire%)
        Dim aux#, c%
        Dim esa() As Single = {5.5, 6, 7, 6, 7, 9, 8, 9, 7, 7, 9}
        Dim esy() As Single = {5.5, 7, 7, 7, 7, 8, 8, 8, 7, 7, 9}
        ' Second-layer outputs start at 0, so a single layer leaves them cleared.
        il1 = 0 : iret1 = 0 : l1 = 0
        ' Icrochet 1 builds bent ends with the same formula as Ferraillage_HA, and 2 gives
        ' straight lengths. Icrochet 3 gives a straight first layer and a second layer of 0.75·A1
        ' rounded to 0.1, so A1 = 2.3 gives 1.725 and then 1.7.
        Select Case Icrochet
            Case 1
                If crochet_TS = False Then
                    msg = "Vous avez spécifié une solution sans crochet, or, aprés calcul, l'ancrage" _
                            & vbCr & vbLf & "du TS nécessite des crochets. Voulez-vous continuer le calcul" _
                            & vbCr & vbLf & "(réponse=Oui) ou revenir aux données de calcul (réponse=Non) ?"
                    c = MsgBox(msg, MsgBoxStyle.Information Or MsgBoxStyle.YesNo, "Module de calcul")
                    ' Answering No stops the run.
                    If c = vbNo Then
                        lire = 1
                        Exit Sub
                    End If
                End If
                Select Case nbLit
                    Case 1
                        If A1 = a Then phi = esa(NLit_TS(1)) Else phi = esy(NLit_TS(1))
                        phi = phi / 1000
                        aux = A1 - 2 * enr - 2 * (rm + 1) * phi + angle1 * Math.PI / 180 * (rm + 0.5) * phi * 2 + xlam * (phi) * 2
                        il = Int(aux * 100 + 1) / 100
                        iret = xlam * phi
                        iret = Int((iret * 100) + 0.5) / 100
                        l = A1 - 2 * enr
                    Case 2
                        If A1 = a Then phi = esa(NLit_TS(2)) Else phi = esy(NLit_TS(2))
                        phi = phi / 1000
                        aux = A1 - 2 * enr - 2 * (rm + 1) * phi + angle1 * Math.PI / 180 * (rm + 0.5) * phi * 2 + xlam * (phi) * 2
                        il = Int(aux * 100 + 1) / 100
                        iret = xlam * phi
                        iret = Int((iret * 100) + 0.5) / 100
                        l = A1 - 2 * enr
                        If A1 = a Then phi = esa(NLit_TS(3)) Else phi = esy(NLit_TS(3))
                        phi = phi / 1000
                        aux = A1 - 2 * enr - 2 * (rm + 1) * phi + angle1 * Math.PI / 180 * (rm + 0.5) * phi * 2 + xlam * (phi) * 2
                        il1 = Int(aux * 100 + 1) / 100
                        iret1 = xlam * phi
                        iret1 = Int((iret1 * 100) + 0.5) / 100
                        l1 = A1 - 2 * enr
                End Select
            Case 2
                Select Case nbLit
                    Case 1
                        iret = 0
                        il = A1 - 2 * enr
                        l = A1 - 2 * enr
                    Case 2
                        iret = 0 : iret1 = 0
                        il = A1 - 2 * enr : il1 = il
                        l = A1 - 2 * enr : l1 = l
                End Select
            Case 3
                iret = 0 : iret1 = 0
                il = A1 - 2 * enr : l = A1 - 2 * enr
                l1 = 0.75 * A1 : l1 = Int(l1 * 10 + 0.5) / 10 : il1 = l1
        End Select
    End Sub

    ''' <summary>
    ''' Splits the ground below hf into 16 slices of thickness b/2 and averages EM over each slice.
    ''' The averaging integrates between the z depths, with linear interpolation at the slice ends.
    ''' The slice values are combined into Sm, and St = Sc + Sd is then computed from the largest
    ''' ELS load over a·b and factors picked by a/b.
    ''' </summary>
    Private Sub Calcul_tassement()
        Dim Aire(16) As Double, D1 As Double, EF(16) As Double, i As Integer, j As Integer, jm As Integer, jp As Integer, K As Double, lj As Integer, NN As Integer, rap As Double, Sm As Double, w As Double, wb As Double, wm2 As Double, wm3 As Double, wp3 As Double, xv As Double, xmo2 As Double, xme3 As Double, xp3 As Double, xpo2 As Double, y As Double, zb As Double
        St = 0 : Sc = 0 : Sd = 0
        For i = 1 To 16
            Aire(i) = 0
        Next i
        ' NN counts the leading non-zero entries of z, up to 16; depths after the first zero are
        ' ignored.
        i = 1
        Do While z(i) <> 0
            i = i + 1
            If i = 17 Then Exit Do
        Loop
        NN = i - 1
        For i = 1 To 16
            ' Slice i spans w = hf + (i - 1)·b/2 to K = hf + i·b/2. With hf = 1 and b = 2, slice 3
            ' covers 3 to 4.
            w = hf + (i - 1) * (b / 2)
            j = 1 : xv = 0
            ' Finds the last z(j) not greater than w, with its EM and index jm; the loop below
            ' finds the first z(j) not less than K.
            Do While z(j) <= w
                xv = EM(j)
                y = z(j)
                jm = j
                j = j + 1
                If j = 17 Then Exit Do
            Loop
            j = 1 : wb = 0
            K = hf + i * (b / 2)
            For j = 1 To NN
                If z(j) >= K Then
                    wb = EM(j)
                    zb = z(j)
                    jp = j
                    Exit For
                End If
            Next j
            ' If no depth is at or before w, the first slice interpolates from EM = 0 at depth 0,
            ' and later slices hold EM(NN) constant.
            If xv = 0 Then
                If i = 1 Then
                    y = 0
                    xv = 0
                    jm = 0
                Else
                    y = w
                    xv = EM(NN)
                    jm = NN
                End If
            End If
            ' If no depth reaches K, EM(NN) is held constant down to K.
            If wb = 0 Then
                wb = EM(NN)
                zb = K
                jp = NN + 1
            End If
            ' wp3 and wm3 are EM interpolated at w and at K; when a boundary falls exactly on a
            ' listed depth, that depth's value is used directly.
            If y = w Then
                wp3 = xv
            Else
                wp3 = ((EM(jm + 1) - xv) / (z(jm + 1) - y) * (w - y)) + xv
            End If
            If zb = K Then
                wm3 = wb
            Else
                wm3 = (wb - EM(jp - 1)) / (zb - z(jp - 1)) * (K - z(jp - 1)) + EM(jp - 1)
            End If
            For j = 1 To 16
                Aire(j) = 0
            Next j
            ' When listed depths fall inside the slice, the area is split into two end trapezoids
            ' plus one per inner interval; otherwise a single trapezoid joins wp3 and wm3. EF(i)
            ' is that area over b/2, the mean EM of the slice.
            If jp > jm + 1 Then
                lj = jp - jm
                Aire(1) = (wp3 + EM(jm + 1)) * (z(jm + 1) - w) / 2
                Aire(2) = ((wm3 + EM(jp - 1)) * (K - z(jp - 1))) / 2
                If lj > 2 Then
                    For j = 1 To lj - 2
                        Aire(2 + j) = (EM(jm + j) + EM(jm + j + 1)) * (z(jm + j + 1) - z(jm + j)) / 2
                    Next j
                End If
            Else
                Aire(1) = (wm3 + wp3) * (zb - y) / 2
            End If
            D1 = 0
            j = 1
            ' The sum stops at the first zero area, so an interval of zero width ends it early.
            Do While Aire(j) <> 0
                D1 = D1 + Aire(j)
                j = j + 1
            Loop
            EF(i) = D1 / (b / 2)
        Next i
        xme3 = 1 / EF(3) + 1 / EF(4) + 1 / EF(5)
        xmo2 = 1 / EF(6) + 1 / EF(7) + 1 / EF(8)
        xpo2 = 1 / EF(9) + 1 / EF(10) + 1 / EF(11) + 1 / EF(12) + 1 / EF(13) + 1 / EF(14) + 1 / EF(15) + 1 / EF(16)
        ' Weighted combination of the slice moduli, with the harmonic means of slices 3 to 5, 6 to
        ' 8 and 9 to 16. With every EF equal to E, the sum is 3.98/E and Sm ≈ E.
        Sm = 1 / EF(1) + 1 / (0.85 * EF(2)) + xme3 / 3 + 0.4 * xmo2 / 3 + xpo2 / 8 * 0.4
        Sm = 4 / Sm
        rap = a / b
        ' rap = a/b picks wm2 and wm3 by bands: up to 1, 2, 3, 5, and above 5. For example, a = 3
        ' and b = 2 give rap = 1.5 and the pair 1.2 and 1.53.
        If rap <= 1 Then
            wm2 = 1.1 : wm3 = 1.12
        Else
            If rap <= 2 Then
                wm2 = 1.2 : wm3 = 1.53
            Else
                If rap <= 3 Then
                    wm2 = 1.3 : wm3 = 1.78
                Else
                    If rap <= 5 Then
                        wm2 = 1.4 : wm3 = 2.14
                    Else
                        wm2 = 1.5 : wm3 = 2.65
                    End If
                End If
            End If
        End If
        ' xv is reused to hold the largest ELS load over all four slots, empty ones included.
        xv = p(2, 1)
        For i = 2 To 4
            If p(2, i) > xv Then xv = p(2, i)
        Next i
        xp3 = xv / (a * b)
        ' Sc uses the top slice's EF(1), and Sd uses the combined Sm with alpha as an exponent;
        ' both scale linearly with xp3.
        Sc = alpha * xp3 * wm2 * b / (9 * EF(1))
        Sd = 2 * xp3 * 0.6 * ((wm3 * b / 0.6) ^ alpha)
        Sd = Sd / (9 * Sm)
        St = Sc + Sd
    End Sub
End Module
