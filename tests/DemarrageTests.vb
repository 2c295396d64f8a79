Imports System.IO
Imports Xunit

Public Class DemarrageTests

    <Fact>
    Public Sub La_fenetre_principale_s_ouvre_sur_le_splash_et_l_exemple()
        ' Fermeur answers each modal window the main form opens. The only title it collects while
        ' the form opens is the splash's, and by then the sample project ("Exemple 1", N = 1,17 at
        ' the ELU of combination 1) is loaded.
        Using fermeur As New Fermeur, frm As New FrmIndex
            frm.Show()
            Assert.Equal({"Semelle de fondation superficielle en Béton Armé "}, fermeur.Titres)
            Assert.Equal("Exemple 1", nomaffaire)
            Assert.Equal(1.17, p(1, 1))
            Assert.Equal(25, fc)
            Assert.False(frm.MnuResultat.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' Outils and Aide start their programs by name from the PATH: stubs/bin here.
    ''' </summary>
    <Fact>
    Public Sub Les_outils_lancent_leur_programme_ou_disent_qu_il_manque()
        ' The PATH is kept so that the Finally block can restore it. Tests run one at a time, but
        ' the process environment is shared between them.
        Dim chemin As String = Environment.GetEnvironmentVariable("PATH")
        ' Goes four folders up from the test output folder to reach stubs/bin.
        Dim stubs As String = Path.GetFullPath(Path.Combine(AppContext.BaseDirectory, "..", "..", "..", "..", "stubs", "bin"))
        Using fermeur As New Fermeur, frm As New FrmIndex
            frm.Show()
            ' Drops the splash title so that only the messages of the tools are counted.
            fermeur.Titres.Clear()
            Dim outils() As ToolStripMenuItem = {frm.CalculatriceWindowsToolStripMenuItem, frm.CombinaisonsAciersHAToolStripMenuItem,
                frm.CalculetteBAToolStripMenuItem, frm.NomenclatureTreillisSoudésToolStripMenuItem, frm.AideToolStripMenuItem}
            Try
                ' With stubs/bin first on the PATH, every tool finds its program and no message
                ' appears.
                Environment.SetEnvironmentVariable("PATH", stubs & Path.PathSeparator & chemin)
                For Each outil As ToolStripMenuItem In outils
                    outil.PerformClick()
                Next
                Assert.Empty(fermeur.Titres)

                ' With a PATH that holds no programs, each of the five items shows one message
                ' titled "Semelle BA".
                Environment.SetEnvironmentVariable("PATH", "/nulle/part")
                For Each outil As ToolStripMenuItem In outils
                    outil.PerformClick()
                Next
                Assert.Equal(Enumerable.Repeat("Semelle BA", 5), fermeur.Titres)
            Finally
                Environment.SetEnvironmentVariable("PATH", chemin)
            End Try
        End Using
    End Sub

End Class
