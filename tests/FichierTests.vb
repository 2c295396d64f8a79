Imports System.IO
Imports Xunit

' The program keeps its project in shared modules, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class FichierTests

    <Fact>
    Public Sub Enregistrer_puis_ouvrir_rend_le_projet()
        Mise_a_zero_generale()
        Initialisation()
        nomaffaire = "Essai" : ingenieur = "BAEL"
        q = 0.42 : p(2, 3) = 0.5 : mty(1, 1) = -0.13 : Hy(2, 4) = 0.02
        Tass = True : EM(16) = 12.5 : z(16) = 3
        Voile = 1 : Attente = True : HAvoile = 0.008
        l_strFileName = Path.Combine(Path.GetTempPath(), "Essai.txt")
        Ecriture_Fichier()

        Mise_a_zero_generale()
        Dim ok As Boolean
        Lecture_fichier(ok)

        Assert.True(ok)
        Assert.Equal("Essai", nomaffaire)
        Assert.Equal(25, fc)
        Assert.Equal(0.42, q)
        Assert.Equal(1.17, p(1, 1))
        Assert.Equal(0.5, p(2, 3))
        Assert.Equal(-0.13, mty(1, 1))
        Assert.Equal(0.02, Hy(2, 4))
        Assert.Equal(3, nsem)
        Assert.True(Tass)
        Assert.Equal(12.5, EM(16))
        Assert.Equal(3.0, z(16))
        Assert.True(Attente)
        Assert.Equal(0.008, HAvoile)
    End Sub

End Class
