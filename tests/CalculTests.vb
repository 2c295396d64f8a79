Imports Xunit

Public Class CalculTests

    ''' <summary>
    ''' The sample's column and centred loads with HA bars, on the materials of the general reset
    ''' alone: the footing grows until the soil pressure holds.
    ''' </summary>
    <Fact>
    Public Sub Sbael_dimensionne_la_semelle_sur_les_materiaux_par_defaut()
        Exemple_HA_centre()
        Dim lire As Integer
        Mise_a_zero_valeurs_de_calcul()
        Sbael(lire)

        Assert.Equal(0, lire)
        Assert.Equal(1.95, a, 6)
        Assert.Equal(1.75, b, 6)
        Assert.Equal(0.35, h, 6)
        Assert.InRange(smax, 0.3, q)
        Assert.Equal(11, nbarA)
        Assert.Equal(0.014, phiA, 6)
    End Sub

    ''' <summary>
    ''' Imposed a and b too small under a centred load, then a, b and h imposed under the sample's
    ''' moment: the soil pressure is checked in both and the run stops.
    ''' </summary>
    <Fact>
    Public Sub Des_cotes_imposees_trop_petites_arretent_le_calcul()
        Exemple()
        mty(1, 1) = 0
        choix = 6 : aL = 1 : bL = 1
        Dim lire As Integer
        Assert.Equal({"SEMELLE : module de calcul"}, Calcul_repondu(lire))
        Assert.Equal(1, lire)

        Exemple_HA_centre()
        mty(1, 1) = 0.13
        choix = 7 : aL = 1 : bL = 1 : hL = 0.5
        Assert.Equal({"SEMELLE : module de calcul"}, Calcul_repondu(lire))
        Assert.Equal(1, lire)
    End Sub

    ''' <summary>
    ''' A second combination whose ELS resultant leaves the footing stops the run after the ELU
    ''' steel: the next run, on the first combination alone, keeps none of that steel.
    ''' </summary>
    <Fact>
    Public Sub Un_calcul_arrete_ne_laisse_rien_au_suivant()
        Exemple_HA_centre()
        Dim lire As Integer
        Sbael(lire)
        Dim seule As Double = assa

        Exemple_HA_centre()
        p(1, 2) = 3 : p(2, 2) = 2 : mty(2, 2) = 10
        Sbael(lire)
        Assert.Equal(1, lire)

        Exemple_HA_centre()
        Sbael(lire)
        Assert.Equal(0, lire)
        Assert.Equal(seule, assa, 9)
    End Sub

    ''' <summary>
    ''' Welded mesh under a wall, loaded beyond the largest single mesh: the user takes two layers,
    ''' and two are kept. A strip footing's tie mesh whose first size suffices gives its wires. The
    ''' sample's column under a moment along b: the mesh along b is anchored for that eccentricity,
    ''' and fails the bond check as the mesh along a does.
    ''' </summary>
    <Fact>
    Public Sub Le_treillis_du_voile_et_du_chainage_est_retenu()
        Exemple()
        geom = 2 : Voile = 1 : Lvoile = 0.2
        p(1, 1) = 0.7 : mty(1, 1) = 0 : p(2, 1) = 0.5 : mty(2, 1) = 0
        Dim lire As Integer
        Assert.Equal({"Module de calcul"}, Calcul_repondu(lire))
        Assert.Equal(0, lire)
        Assert.Equal(2, nbLit)

        Exemple()
        geom = 3 : Voile = 1 : Lvoile = 0.2 : Position_chainage = 1
        p(1, 1) = 0.5 : mty(1, 1) = 0 : p(2, 1) = 0.37 : mty(2, 1) = 0
        Calcul_repondu(lire)
        Assert.Equal(0, lire)
        Assert.Equal(0, NLit_TS(1))
        Assert.InRange(nbarB * Math.PI * phib ^ 2 / 4, assb, 1)

        Exemple()
        p(1, 1) = 0.8 : mty(1, 1) = 0 : mx(1, 1) = 0.04 : p(2, 1) = 0.584 : mty(2, 1) = 0 : mx(2, 1) = 0.028
        Assert.Equal({"Module de calcul", "Semelle : module de calcul", "Semelle : module de calcul"}, Calcul_repondu(lire))
    End Sub

    ''' <summary>
    ''' Under 4 MN on a 1 MPa soil, six bars at the largest spacing fall short even at 25 mm, the
    ''' largest diameter allowed for that section, so more bars are taken. Under 8 MN with every
    ''' spacing at 0,33 m, no count and diameter up to 40 mm reaches the section: the program says so
    ''' for each direction.
    ''' </summary>
    <Fact>
    Public Sub Les_barres_HA_couvrent_la_section_ou_le_calcul_le_dit()
        Poteau_carre_HA(4, 3)
        q = 1
        Dim lire As Integer
        Sbael(lire)
        Assert.InRange(nbarA * Math.PI * phiA ^ 2 / 4, assa, 1)
        Assert.InRange(phiA, 0.006, 0.025)

        Poteau_carre_HA(8, 6)
        q = 1 : espmin = 0.33
        Assert.Equal({"SEMELLE : module de calcul", "SEMELLE : module de calcul"}, Calcul_repondu(lire))
    End Sub

    ''' <summary>
    ''' a, b and h imposed (choix 7) under a 0,4 x 0,4 m column: the second combination starts from
    ''' the imposed height, and a height too thin for punching stops the run.
    ''' </summary>
    <Fact>
    Public Sub Une_hauteur_imposee_vaut_pour_chaque_combinaison_et_le_poinconnement()
        Exemple_HA_centre()
        pa = 0.4 : q = 0.5
        choix = 7 : aL = 1.6 : bL = 1.6 : hL = 0.5
        p(1, 1) = 0.9 : p(2, 1) = 0.65 : p(1, 2) = 0.7 : p(2, 2) = 0.5
        Dim lire As Integer
        Assert.Empty(Calcul_repondu(lire))
        Assert.Equal(0, lire)
        Assert.Equal(0.5, h, 6)

        Exemple_HA_centre()
        pa = 0.4 : q = 0.5
        choix = 7 : aL = 1.5 : bL = 1.5 : hL = 0.3
        p(1, 1) = 0.9 : p(2, 1) = 0.65
        Assert.Equal({"SEMELLE : module de calcul"}, Calcul_repondu(lire))
        Assert.Equal(1, lire)
    End Sub

    ''' <summary>
    ''' A 0,80 m wide strip footing under a 20 cm wall with welded mesh on one layer: ST 35 gives
    ''' 1,28 cm²/m lengthwise, short of Asb over the width, so one bar is added.
    ''' </summary>
    <Fact>
    Public Sub La_barre_ajoutee_au_treillis_complete_la_section_sur_la_largeur()
        Exemple()
        geom = 2 : Voile = 1 : Attente = True : HAvoile = 0.01 : espvoile = 0.2 : Rang = 1 : Lvoile = 0.2
        p(1, 1) = 0.27 : mty(1, 1) = 0 : p(2, 1) = 0.2 : mty(2, 1) = 0
        Dim lire As Integer
        Sbael(lire)
        Assert.Equal(0.8, a, 6)
        Assert.Equal(1, nbarB)
        Const treillis As Double = 0.000128
        Assert.InRange(treillis * a + Math.PI * phib ^ 2 / 4, assb, 1)
        Dim inferieur As Double = dio(Array.IndexOf(dio, phib) - 1)
        Assert.True(treillis * a + Math.PI * inferieur ^ 2 / 4 < assb)
    End Sub

End Class
