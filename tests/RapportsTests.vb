Imports System.IO
Imports NPOI.HSSF.UserModel
Imports Xunit

''' <summary>
''' The Word reports are read from the file that the Word stand-in writes in the working folder, the
''' Métré from the workbook that the Excel stand-in saves.
''' </summary>
Public Class RapportsTests

    Private Shared Sub Calculer()
        Exemple_HA_centre()
        Dim lire As Integer
        Sbael(lire)
    End Sub

    Private Shared Function Document() As String()
        Dim dernier As String = New DirectoryInfo(Directory.GetCurrentDirectory()).GetFiles("Document*.txt").
            OrderBy(Function(f) f.LastWriteTimeUtc).Last().FullName
        Return File.ReadAllLines(dernier)
    End Function

    <Fact>
    Public Sub La_note_de_calcul_donne_les_dimensions_trouvees()
        Calculer()
        Note_de_calcul()
        Dim note() As String = Document()
        Assert.Contains("I - Etat Limite Ultime de Résistance :", note)
        Assert.Contains(" Semelle rectangulaire de dimension " & Format(1.95, "#0.00") & " m x" & Format(1.75, "#0.00") & " m", note)
        Assert.Contains(" hauteur : " & Format(0.35, "#0.00") & " m", note)

        ' A strip footing's tie mesh ST 10, 1,19 cm² a metre, over the width a.
        Exemple()
        geom = 3 : Voile = 1 : Lvoile = 0.2 : Position_chainage = 1
        p(1, 1) = 0.5 : mty(1, 1) = 0 : p(2, 1) = 0.37 : mty(2, 1) = 0
        Calcul_repondu(0)
        Note_de_calcul()
        Assert.Contains("ST 10 ( " & Format(1.19 * a, "#0.00") & " cm2 sur la largeur de la semelle)", Document().Single(Function(l) l.Contains("sur la largeur")))
    End Sub

    ''' <summary>
    ''' The sample's loads, then combinations 2 to 4 at both states: p has no column after the fourth.
    ''' </summary>
    ''' <summary>
    ''' The sample's column with HA bars under a moment along a that lifts part of the footing, top
    ''' steel allowed.
    ''' </summary>
    <Fact>
    Public Sub La_note_donne_l_acier_haut_suivant_A()
        Exemple_HA_centre()
        dss = 0.018 : ELU = 1.35 : ELS = 1 : Ferraillage_haut = True
        mty(1, 1) = 0.6 : mty(2, 1) = 0.1
        Dim lire As Integer
        Calcul_repondu(lire)
        Assert.Equal(0, lire)
        Assert.True(assah > 0)
        Assert.Equal(0.0, assbh)
        Note_de_calcul()
        Dim ligne As String = Document().Single(Function(l) l.StartsWith(" Section Acier supérieur suivant A"))
        Assert.EndsWith(nbarAh & " HA " & Format(phiAh * 1000, "###.00") & "  soit ( " & Format(nbarAh * Math.PI * phiAh ^ 2 / 4 * 10000, "###.00") & " cm2)", ligne)
    End Sub

    <Fact>
    Public Sub Le_resume_liste_les_quatre_combinaisons()
        Exemple()
        For j As Integer = 2 To 4
            p(1, j) = j : p(2, j) = j / 2
        Next
        Note_Constructive()
        Dim lignes() As String = Document()
        Dim elu As Integer = Array.IndexOf(lignes, "3-1 - A l'ELU"), els As Integer = Array.IndexOf(lignes, "3-2 - A l'ELS")
        Dim numeros = Function(debut As Integer, fin As Integer) lignes.Skip(debut).Take(fin - debut).Where(Function(l) l.StartsWith("Combinaison n°"))
        Dim quatre() As String = {"Combinaison n°1", "Combinaison n°2", "Combinaison n°3", "Combinaison n°4"}
        Assert.Equal(quatre, numeros(elu, els))
        Assert.Equal(quatre, numeros(els, lignes.Length))
        Assert.Contains("N= " & 1.17 & " Mx= 0 My= " & 0.13 & " Hx=0 Hy=0", lignes)
        Assert.Contains("N= " & 0.86 & " Mx= 0 My= " & 0.09 & " Hx=0 Hy=0", lignes)
    End Sub

    ''' <summary>
    ''' The sample's welded mesh under its centred loads: Sbael's question on two layers is answered Yes.
    ''' </summary>
    <Fact>
    Public Sub Le_dessin_trace_la_semelle()
        Exemple()
        mty(1, 1) = 0 : mty(2, 1) = 0
        Dim lire As Integer
        Assert.Equal({"Module de calcul"}, Calcul_repondu(lire))
        Assert.Equal(0, lire)
        Assert.Equal(2, nbLit)
        Dessiner()
    End Sub

    ''' <summary>
    ''' HA bars with hooks each way under 0,9 MN: the hooks are drawn on the mandrel radius. A strip
    ''' footing's two tie bars get a label of their own, which shows their spacing.
    ''' </summary>
    <Fact>
    Public Sub Le_dessin_trace_les_crochets_des_barres_HA()
        Poteau_carre_HA(0.9, 0.65)
        Dim lire As Integer
        Sbael(lire)
        Assert.Equal(0, lire)
        Assert.Equal(1, Icrochet)
        Assert.True(ilA > a - 2 * enr, ilA.ToString())
        Dessiner()

        Exemple_HA_centre()
        geom = 3 : Voile = 1 : Lvoile = 0.2 : Position_chainage = 1
        p(1, 1) = 0.5 : p(2, 1) = 0.37
        Sbael(lire)
        Assert.Equal(2, nbarB)
        Dim avant As Integer = Dessiner()
        espb = 0.25
        Assert.NotEqual(avant, Dessiner())
    End Sub

    ''' <summary>
    ''' Draws the form and gives the count of its dark pixels.
    ''' </summary>
    Private Shared Function Dessiner() As Integer
        Using frm As New frmDessin
            frm.Show()
            Using image As New Bitmap(frm.Width, frm.Height)
                frm.DrawToBitmap(image, New Rectangle(0, 0, frm.Width, frm.Height))
                Dim noirs As Integer = 0
                For x As Integer = 0 To image.Width - 1 Step 2
                    For y As Integer = 0 To image.Height - 1 Step 2
                        If image.GetPixel(x, y).GetBrightness() < 0.3 Then noirs += 1
                    Next
                Next
                Assert.True(noirs > 500, noirs.ToString())
                Return noirs
            End Using
        End Using
    End Function

    ''' <summary>
    ''' The program opens ..\debug\Métré Semelle.xls from its start folder bin\debug.
    ''' </summary>
    <Fact>
    Public Sub Le_metre_remplit_le_classeur()
        Dim dossier As String = Path.Combine(Path.GetTempPath(), "semelle", "debug")
        Dim classeur As String = Path.Combine(dossier, "Métré Semelle.xls")
        Directory.CreateDirectory(dossier)
        File.Copy(Path.Combine(AppContext.BaseDirectory, "..", "..", "..", "..", "src", "Métré Semelle.xls"), classeur, True)
        Dim ici As String = Directory.GetCurrentDirectory()
        Dim feuille As NPOI.SS.UserModel.ISheet = Nothing
        ' Fills the workbook from its folder, then reads back its sheet.
        Dim remplir = Sub()
                          Try
                              Directory.SetCurrentDirectory(dossier)
                              Affichage_Resultats_Excel()
                          Finally
                              Directory.SetCurrentDirectory(ici)
                          End Try
                          Using flux As FileStream = File.OpenRead(classeur)
                              feuille = New HSSFWorkbook(flux).GetSheet("1")
                          End Using
                      End Sub
        Calculer()
        remplir()
        Dim cellule = Function(ligne As Integer, colonne As Integer) feuille.GetRow(ligne - 1).GetCell(colonne - 1).ToString()
        Assert.Equal("Volume de béton (m³)", cellule(10, 2))
        Assert.Equal(Format(1.95 * 1.75 * 0.35, "#0.00"), cellule(11, 2))
        Assert.Equal("Pour 3 semelles", cellule(12, 1))
        Assert.Equal(Format(3 * 1.95 * 1.75 * 0.35, "#0.00"), cellule(12, 2))
        Assert.Equal("HA 14", cellule(15, 7))
        Assert.Equal(phiA, phib)
        Assert.Equal(Format(nbarA * ilA + nbarB * ilB, "#0.00"), cellule(16, 7))
        Assert.NotEqual(Format(0, "#0.00"), cellule(19, 13))

        ' The same footing alone: the rows for several footings are emptied.
        nsem = 1
        remplir()
        Assert.Equal("", cellule(12, 1))
        Assert.Equal("", cellule(12, 2))
        Assert.Equal("", cellule(18, 7))
        Assert.Equal("", cellule(19, 13))
    End Sub

End Class
