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
