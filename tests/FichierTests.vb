Imports System.IO
Imports Xunit

' The program keeps its project in shared modules, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class FichierTests

    <Fact>
    Public Sub Enregistrer_puis_ouvrir_rend_le_projet()
        ' The project is altered in its strings (an empty engineer name and an accented affaire
        ' name), in loads at other rows and combinations, with a negative moment, in a settlement
        ' entry at index 16 and in the wall's starter bars, so that each kind of value must
        ' survive the file.
        Exemple()
        nomaffaire = "Essai n° 2" : ingenieur = "" : nom = "S 6"
        q = 0.42 : p(2, 3) = 0.5 : mty(1, 1) = -0.13 : Hy(2, 4) = 0.02
        Tass = True : EM(16) = 12.5 : z(16) = 3
        Voile = 1 : Attente = True : HAvoile = 0.008
        l_strFileName = Path.Combine(Path.GetTempPath(), "Essai.txt")
        Ecriture_Fichier()

        ' The general reset runs between writing and reading. Values left as Exemple set them,
        ' such as fc, p(1, 1) and nsem, are asserted too, as read back from the file.
        Mise_a_zero_generale()
        Dim ok As Boolean
        Lecture_fichier(ok)

        Assert.True(ok)
        Assert.Equal("Essai n° 2", nomaffaire)
        Assert.Equal("", ingenieur)
        Assert.Equal("S 6", nom)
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

    <Fact>
    Public Sub Une_section_inconnue_arrete_la_lecture()
        l_strFileName = Path.Combine(Path.GetTempPath(), "Inconnu.txt")
        ' A title line followed by a section name that Lecture_fichier does not know sets ok to
        ' False.
        File.WriteAllLines(l_strFileName, {"Semelle béton armé", "Poteaux", "1 2 3"})
        Dim ok As Boolean
        Lecture_fichier(ok)
        Assert.False(ok)
    End Sub

    ''' <summary>
    ''' Fichier > Enregistrer writes ..\data\(affaire).txt from the start folder, and refuses an
    ''' empty affaire name; Nouveau projet clears the project, then asks its two names.
    ''' </summary>
    <Fact>
    Public Sub Le_menu_Fichier_enregistre_et_remet_a_zero()
        ' The folders debug and data sit side by side under one temporary root. With debug as the
        ' working folder, ..\data resolves to the root's data folder.
        Dim racine As String = Path.Combine(Path.GetTempPath(), "semelle_menu")
        Directory.CreateDirectory(Path.Combine(racine, "debug"))
        Directory.CreateDirectory(Path.Combine(racine, "data"))
        ' The file is deleted first, so its existence afterwards proves that this click wrote it.
        File.Delete(Path.Combine(racine, "data", "Exemple 1.txt"))
        Dim ici As String = Directory.GetCurrentDirectory()
        Try
            Directory.SetCurrentDirectory(Path.Combine(racine, "debug"))
            Using fermeur As New Fermeur, frm As New FrmIndex
                frm.Show()
                frm.EnregistrerLeProjetToolStripMenuItem.PerformClick()
                Assert.True(File.Exists(Path.Combine(racine, "data", "Exemple 1.txt")))

                fermeur.Titres.Clear()
                ' Fermeur accepts both name prompts with their default buttons, giving "Exemple 1"
                ' and "Bael 99". The loads are cleared while fc stays 25.
                frm.NouveauProjetToolStripMenuItem.PerformClick()
                Assert.Equal({"Semelle béton armé", "Semelle béton armé"}, fermeur.Titres)
                Assert.Equal("Exemple 1", nomaffaire)
                Assert.Equal("Bael 99", ingenieur)
                Assert.Equal(0.0, p(1, 1))
                Assert.Equal(25, fc)

                nomaffaire = ""
                fermeur.Titres.Clear()
                frm.EnregistrerLeProjetToolStripMenuItem.PerformClick()
                ' Refusing an empty affaire name shows one message titled as the main window.
                Assert.Equal({frm.Text}, fermeur.Titres)

                ' Ouvrir and Enregistrer sous, cancelled while their dialogs still hold a file.
                fermeur.Titres.Clear()
                ' Annule makes Fermeur close the file dialogs as a cancel does. p(1, 1) = 2 acts
                ' as a marker: it is still 2 afterwards, which proves Ouvrir read nothing. The
                ' save target is deleted, so its absence proves Enregistrer sous wrote nothing.
                fermeur.Annule = True
                p(1, 1) = 2
                frm.OpenFileDialog1.FileName = Path.Combine(racine, "data", "Exemple 1.txt")
                frm.SaveFileDialog1.FileName = Path.Combine(racine, "data", "Autre.txt")
                File.Delete(frm.SaveFileDialog1.FileName)
                frm.OuvrirUnProjetToolStripMenuItem.PerformClick()
                frm.EnregistrerLeProjetSousToolStripMenuItem.PerformClick()
                Assert.Equal({"Ouvrir le projet", "Enregistrer le projet sous ..."}, fermeur.Titres)
                Assert.Equal(2.0, p(1, 1))
                Assert.False(File.Exists(frm.SaveFileDialog1.FileName))
            End Using
        Finally
            ' The working folder is process-wide, so it is restored even when an assertion fails.
            Directory.SetCurrentDirectory(ici)
        End Try
    End Sub

End Class
