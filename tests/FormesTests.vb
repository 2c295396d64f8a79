Imports System.Reflection
Imports Xunit

Public Class FormesTests

    ''' <summary>
    ''' Raises the control's MouseUp as a click of the left button does.
    ''' </summary>
    Private Shared Sub Relacher(ByVal controle As Control)
        GetType(Control).GetMethod("OnMouseUp", BindingFlags.Instance Or BindingFlags.NonPublic).
            Invoke(controle, {New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)})
    End Sub

    <Fact>
    Public Sub Les_charges_montrent_l_exemple_et_OK_ecrit_une_combinaison()
        Exemple()
        Using frm As New frmCharge
            frm.Show()
            Assert.Equal(Format(1.17, "0.###"), frm.TextN1.Text)
            Assert.Equal(Format(0.13, "0.###"), frm.TextMy1.Text)
            Assert.Equal(Format(0.86, "0.###"), frm.TextN2.Text)
            frm.Nud1.Value = 2
            Assert.Equal("0", frm.TextN1.Text)
            frm.TextN1.Text = Format(1.5, "0.###")
            frm.TextMx2.Text = Format(-0.1, "0.###")
            frm.ChkELU.Checked = True
            frm.BtnOK.PerformClick()
        End Using
        Assert.Equal(1.17, p(1, 1))
        Assert.Equal(1.5, p(1, 2))
        Assert.Equal(-0.1, mx(2, 2))
        Assert.Equal(1.0, comb(1, 2))
        Assert.Equal(0.0, comb(2, 2))
    End Sub

    <Fact>
    Public Sub Annuler_laisse_les_charges()
        Exemple()
        Using frm As New frmCharge
            frm.Show()
            frm.TextN1.Text = "2"
            frm.Nud1.Value = 3
            frm.BtnAnnul.PerformClick()
        End Using
        Assert.Equal(1.17, p(1, 1))
        Assert.Equal(0.0, p(1, 3))
    End Sub

    <Fact>
    Public Sub Les_hypotheses_s_ecrivent_sur_OK()
        Exemple()
        Using hypo As New FrmHypo, beton As New frmBeton, acier As New frmAcier, sol As New frmSol
            hypo.Show() : beton.Show() : acier.Show() : sol.Show()
            Assert.Equal("S6", hypo.Textnom.Text)
            Assert.Equal("25", beton.TextFc.Text)
            hypo.Textnsem.Text = "5"
            hypo.BtnOK.PerformClick()
            beton.TextFc.Text = "30"
            beton.Rbtn3cm.Checked = True
            beton.BtnOK.PerformClick()
            acier.RbtnHA.Checked = True
            Relacher(acier.RbtnHA)
            acier.BtnOK.PerformClick()
            sol.BtnOK.PerformClick()
            Assert.False(sol.IsDisposed)
            sol.Textelu.Text = Format(1.35, "0.00")
            sol.BtnOK.PerformClick()
            Assert.True(sol.IsDisposed)
        End Using
        Assert.Equal(5, nsem)
        Assert.Equal(30, fc)
        Assert.Equal(0.03, enr)
        Assert.Equal(2, Type_acier)
        Assert.Equal(0.1, espmin, 6)
        Assert.Equal(0.33, espMax, 6)
        Assert.Equal(1.35, ELU, 6)
    End Sub

    ''' <summary>
    ''' Entries that are refused, or that are no number, keep each dialog open; Annuler then puts
    ''' back the values that it opened with.
    ''' </summary>
    <Fact>
    Public Sub Une_saisie_refusee_garde_le_dialogue_et_Annuler_rend_les_valeurs()
        Exemple()
        Using fermeur As New Fermeur, hypo As New FrmHypo, beton As New frmBeton, acier As New frmAcier, geo As New frmGeom
            hypo.Show() : beton.Show() : acier.Show() : geo.Show()
            hypo.Textnsem.Text = "4"
            hypo.RbtnChoix4.Checked = True
            hypo.BtnOK.PerformClick()
            hypo.Texta4.Text = "100" : hypo.TextB4.Text = "200"
            hypo.BtnOK.PerformClick()
            Assert.False(hypo.IsDisposed, "hypo")
            hypo.BtnAnnul.PerformClick()

            ' Autre, checked from the keyboard, opens its box empty.
            beton.RbtnAutre.Checked = True
            Assert.True(beton.TextEnr.Enabled)
            beton.TextFc.Text = "30"
            beton.BtnOK.PerformClick()
            Assert.False(beton.IsDisposed, "beton")
            beton.BtnAnnul.PerformClick()

            ' The sample's welded mesh, then HA bars: their spacings open for entry.
            acier.RbtnHA.Checked = True
            Relacher(acier.RbtnHA)
            Assert.True(acier.Textespmin.Enabled)
            acier.Textespmin.Text = ""
            acier.BtnOK.PerformClick()
            acier.Textespmin.Text = "40"
            acier.BtnOK.PerformClick()
            Assert.False(acier.IsDisposed, "acier")
            acier.BtnAnnul.PerformClick()

            geo.textha.Text = "13"
            geo.BtnOK.PerformClick()
            Assert.False(geo.IsDisposed, "geo")
            Assert.Equal(0.012, Ha)
            Dim hypo_titre As String = "Semelle superficielle Béton Armée", acier_titre As String = acier.Text
            Assert.Equal({hypo_titre, hypo_titre, beton.Text, acier_titre, acier_titre, "SemellesuperficielleBA"}, fermeur.Titres)
        End Using
        Assert.Equal(3, nsem)
        Assert.Equal(1, choix)
        Assert.Equal(6.0, aL)
        Assert.Equal(25, fc)
        Assert.Equal(0.05, enr)
        Assert.Equal(1, Type_acier)
        Assert.Equal(0, angle1)
        Assert.Equal(0.0, espmin)
    End Sub

    ''' <summary>
    ''' A strip footing under a reinforced wall, with starter bars chosen in Dispositions
    ''' géométriques, then sized by Calcul with HA bars.
    ''' </summary>
    <Fact>
    Public Sub Le_voile_et_ses_attentes_se_choisissent_a_la_souris()
        Exemple()
        geom = 2
        Using frm As New frmGeom
            frm.Show()
            frm.ListMur.SelectedIndex = 0
            Relacher(frm.ListMur)
            frm.RbtnAttenteOui.Checked = True
            Relacher(frm.RbtnAttenteOui)
            frm.TextLvoile.Text = "20"
            frm.BtnOK.PerformClick()
        End Using
        Assert.Equal(1, Voile)
        Assert.True(Attente)
        Assert.Equal(0.008, HAvoile, 6)
        Assert.Equal(0.4, espvoile, 6)
        Assert.Equal(1, Rang)
        Assert.Equal(0.2, Lvoile, 6)

        p(1, 1) = 0.3 : mty(1, 1) = 0 : p(2, 1) = 0.2 : mty(2, 1) = 0
        Type_acier = 2 : espmin = 0.1 : espMax = 0.33
        Dim lire As Integer
        Sbael(lire)
        Assert.Equal(0, lire)
        Assert.InRange(smax, 0.2, q)
        Assert.True(lc > 0)
    End Sub

    ''' <summary>
    ''' α typed in Caractéristiques du sol, then the sample sized on a soil of modulus 10 MPa at
    ''' every depth, measured above the footing and in the middle of slices 1 to 14 (b/2 = 0,875 m):
    ''' the consolidation term uses α, and the deviatoric modulus Ed is 10 MPa. a/b lies between 1
    ''' and 2, so the shape factors are 1.2 and 1.53.
    ''' </summary>
    <Fact>
    Public Sub Le_tassement_prend_alpha_et_le_module_du_sol()
        Exemple_HA_centre()
        Tass = True
        For i As Integer = 1 To 15
            z(i) = hf + (i - 1.5) * 0.875 : EM(i) = 10
        Next
        Using sol As New frmSol
            sol.Show()
            sol.TextAlpha.Text = Format(0.5, "0.0")
            GetType(Control).GetMethod("OnLostFocus", BindingFlags.Instance Or BindingFlags.NonPublic).
                Invoke(sol.TextAlpha, {EventArgs.Empty})
        End Using
        Assert.Equal(0.5, alpha)
        Dim lire As Integer
        Sbael(lire)
        Assert.Equal(1.75, b, 6)
        Dim xp3 As Double = p(2, 1) / (a * b)
        Assert.Equal(alpha * xp3 * 1.2 * b / (9 * 10), Sc, 9)
        Dim ed As Double = 2 * xp3 * 0.6 * (1.53 * b / 0.6) ^ alpha / (9 * Sd)
        Assert.InRange(ed, 9.9, 10.1)
    End Sub

End Class
