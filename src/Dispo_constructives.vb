Imports System.Runtime.InteropServices
Imports Word = Microsoft.Office.Interop.Word

Module Dispo_constructives

    Friend WithEvents ThisApplication As Word.Application
    Friend WithEvents ThisDocument As Word.Document
    Dim selTextSelectionne As Word.Selection
    Dim cDerniereLettre As Char
    Public Sub Note_Constructive()
        Try
            CreationDocument()
            InitialisationDocument()
            EcrireFichier()
            ThisApplication.Visible = True
        Catch ex As Exception
            ' Only error 5825 is swallowed: Word is neither quit nor made visible, and the partly
            ' built document stays referenced. Any other error quits Word without saving and
            ' rethrows.
            If Err.Number = 5825 Then
            Else
                'Pour tout autre erreur, arrêt de l'assitant durant l'inistialisation
                DestructionDocument()
                Throw ex
            End If
        End Try
    End Sub
    Private Sub CreationDocument()
        'Ouverture de Word
        DestructionDocument()

        ThisApplication = New Word.ApplicationClass()
        ' Word stays hidden while the report is built. Note_Constructive shows it only after every
        ' step has succeeded.
        ThisApplication.Visible = False

        ThisDocument = ThisApplication.Documents.Add()

    End Sub
    Private Sub InitialisationDocument()

        ThisDocument.Range().Font.Name = "arial" ' Nom de la police de caractère pour le texte

        'Pour configurer les pages du document
        ThisDocument.PageSetup.TextColumns.SetCount(1)

        'Les en-têtes et pieds de pages sont différents pour les pages paires et impaires
        ThisDocument.PageSetup.OddAndEvenPagesHeaderFooter = True
        ' The first page has a header of its own, the title below.
        ThisDocument.PageSetup.DifferentFirstPageHeaderFooter = True

        'Configuration des en-têtes
        ThisDocument.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterFirstPage).Range.Text = "Poteau en béton armé: note de calcul"
        ThisDocument.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterFirstPage).Range.Font.Name = "arial"
        ThisDocument.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterFirstPage).Range.Italic = True
        ThisDocument.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterFirstPage).Range.Font.Size = 10

        ' With odd and even pages set apart, the primary header and footer apply to odd pages
        ' only. No even-page header or footer is set here.
        ThisDocument.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Text = vbTab & vbTab & "Note de calcul"
        ThisDocument.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Font.Name = "arial"
        ThisDocument.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Italic = True
        ThisDocument.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Font.Size = 10

        'Configuration des pieds de page
        ThisDocument.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterFirstPage).Range.Font.Name = "arial"
        ThisDocument.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterFirstPage).Range.Italic = True
        ThisDocument.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterFirstPage).Range.Font.Size = 10

        ThisDocument.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Font.Name = "arial"
        ThisDocument.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Italic = True
        ThisDocument.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Font.Size = 10

        'Ajout des numéros de pages dans les pieds de page principaux
        ThisDocument.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers.Add( _
               Word.WdPageNumberAlignment.wdAlignPageNumberOutside)
        ThisDocument.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers.RestartNumberingAtSection = True
        ThisDocument.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers.StartingNumber = 1

        ' The new document is empty, so typing into this selection starts at the top. All later
        ' writing goes through selTextSelectionne, so this must run before EcrireFichier.
        ThisDocument.Range().Select() 'Sélectionner le document
        selTextSelectionne = ThisApplication.Selection
    End Sub
    Private Sub DestructionDocument()
        System.Windows.Forms.Application.DoEvents()

        If Not ThisApplication Is Nothing Then
            Try
                ' The report is discarded unsaved. A COMException is ignored so that a Word
                ' instance that is already gone does not stop the references from being cleared.
                ThisApplication.Quit(SaveChanges:=Word.WdSaveOptions.wdDoNotSaveChanges)
            Catch ex As System.Runtime.InteropServices.COMException
            End Try
        End If

        ThisDocument = Nothing
        ThisApplication = Nothing
    End Sub

    Private Sub EcrireFichier()
        'Ecriture du titre
        ThisDocument.Paragraphs(ThisDocument.Paragraphs.Count).TabStops.Add(Position:=212.64531, Alignment:=Word.WdTabAlignment.wdAlignTabRight) 'Tabulation pour le titre de la note de calcul

        selTextSelectionne.TypeText(Text:=vbTab)

        selTextSelectionne.TypeText(Text:="Dispositions constructives")
        selTextSelectionne.TypeParagraph()

        ' After TypeParagraph the last paragraph is the new empty one, so the paragraph just typed
        ' is Count - 1. Affichage, Affichage1 and Affichage2 format the same way.
        ThisDocument.Paragraphs(ThisDocument.Paragraphs.Count - 1).Range.Bold = False
        ThisDocument.Paragraphs(ThisDocument.Paragraphs.Count - 1).Range.Font.Color = Word.WdColor.wdColorBlue
        ThisDocument.Paragraphs(ThisDocument.Paragraphs.Count - 1).Range.Font.Size = 14

        ' Adds a blank paragraph as spacing between blocks.
        selTextSelectionne.TypeText(vbCrLf)
        Dim texte As String

        'I - Matériaux
        texte = "I - Matériaux :"
        selTextSelectionne.TypeText(texte)
        selTextSelectionne.TypeParagraph()
        ThisDocument.Paragraphs(ThisDocument.Paragraphs.Count - 1).Range.Underline = Word.WdUnderline.wdUnderlineSingle
        ThisDocument.Paragraphs(ThisDocument.Paragraphs.Count - 1).Range.Font.Size = 11

        selTextSelectionne.TypeText(vbCrLf)

        'Ia - Béton
        texte = "I-1 - Béton"
        Affichage2(texte)
        selTextSelectionne.TypeText(vbCrLf)

        ' Numbers are joined with &, so they print in the current culture's format.
        General.msg = "Résistance du béton : " & General.fc & " MPa"
        Affichage(General.msg)

        ' enr is multiplied by 100 for display in cm. For example, 0.05 prints as 5 cm.
        General.msg = "Enrobage : " & (General.enr * 100) & " cm"
        Affichage(General.msg)

        ' A fis value outside 1 to 3 writes no line. The same holds for Type_acier, Sism, geom,
        ' Position_chainage and choix outside their listed cases.
        Select Case General.fis
            Case 1 ' Fissuration peu préjudiciable
                General.msg = "Fissuration peu préjudiciable"
                Affichage(General.msg)
            Case 2 ' Fissuration préjudiciable
                General.msg = "Fissuration préjudiciable"
                Affichage(General.msg)
            Case 3 ' Fissuration très préjudiciable
                General.msg = "Fissuration trés préjudiciable"
                Affichage(General.msg)
        End Select
        selTextSelectionne.TypeText(vbCrLf)

        'Ib - Acier
        texte = "I-2 - Acier"
        Affichage2(texte)
        selTextSelectionne.TypeText(vbCrLf)

        'Ic - Acier
        Select Case General.Type_acier
            Case 1 ' Treillis Soudé
                General.msg = "Acier de type Treillis soudé"
                Affichage(General.msg)
                ' The number of layers is only reported for welded mesh.
                General.msg = "Nombre de lit autorisée : " & General.nbLit
                Affichage(General.msg)

            Case 2 ' Acier de type HA
                General.msg = "Acier de type barres HA"
                Affichage(General.msg)
        End Select

        General.msg = "Résistance acier : " & General.fe & " MPa"
        Affichage(General.msg)
        selTextSelectionne.TypeText(vbCrLf)

        'Id - Sols
        texte = "I-3 - Sols"
        Affichage2(texte)
        selTextSelectionne.TypeText(vbCrLf)

        General.msg = "Résistance de calcul du sol à l'ELU: " & General.q & " MPa"
        Affichage(General.msg)

        Select Case General.Sism
            Case 1 ' Zone sismique
                General.msg = "Semelle en zone sismique"
                Affichage(General.msg)
            Case 2 ' Zone non sismique
                General.msg = "Semelle en zone non sismique"
                Affichage(General.msg)
        End Select
        selTextSelectionne.TypeText(vbCrLf)

        'II - Dispositions geométriques
        texte = "II - Dispositions géométriques :"
        selTextSelectionne.TypeText(texte)
        selTextSelectionne.TypeParagraph()
        ThisDocument.Paragraphs(ThisDocument.Paragraphs.Count - 1).Range.Underline = Word.WdUnderline.wdUnderlineSingle
        ThisDocument.Paragraphs(ThisDocument.Paragraphs.Count - 1).Range.Font.Size = 11
        selTextSelectionne.TypeText(vbCrLf)

        Select Case General.geom
            Case 1 ' Semelle et poteau rectangulaire
                General.msg = "Semelle rectangulaire sous poteau rectangulaire"
                Affichage(General.msg)
            Case 2 ' Semelle filante armée et sous voile armé
                General.msg = "Semelle filante armée"
                Affichage(General.msg)
            Case 3 ' Semelle filante non armée et sans chainage
                General.msg = "Semelle filante non armé"
                Affichage(General.msg)

                ' The tie-beam position is only reported for an unreinforced strip footing (geom
                ' 3).
                Select Case General.Position_chainage
                    Case 1 ' Chainage dans le mur
                        General.msg = "Chainage dans le mur"
                        Affichage(General.msg)

                    Case 2 ' Semelle dans le chainage
                        General.msg = "Chainage dans la semelle"
                        Affichage(General.msg)
                End Select

        End Select

        ' aL and bL hold the a and b dimensions whether they are limited or imposed. hL is only
        ' printed when h is imposed (case 7).
        Select Case General.choix
            Case 1 ' a, b et h libres
                General.msg = "le calcul est effectué avec les côtes a,b et h libres."
                Affichage(General.msg)

            Case 2 ' a limitée, b et h libres
                General.msg = "le calcul est effectué avec les côtes a limitée, b et h libres."
                Affichage(General.msg)
                General.msg = "Côte a limitée = " & General.aL & " m"
                Affichage(General.msg)

            Case 3 ' a imposée, b et h libres
                General.msg = "le calcul est effectué avec les côtes a imposée, b et h libres."
                Affichage(General.msg)
                General.msg = "Côte a imposée = " & General.aL & " m"
                Affichage(General.msg)


            Case 4 ' a et b limitées, h libres
                General.msg = "le calcul est effectué avec les côtes a et b limitées, h libre."
                Affichage(General.msg)
                General.msg = "Côte a limitée = " & General.aL & " m"
                Affichage(General.msg)
                General.msg = "Côte b limitée = " & General.bL & " m"
                Affichage(General.msg)

            Case 5 ' a imposée, b limitée et h libre
                General.msg = "le calcul est effectué avec les côtes a imposée, b limitée et h libre."
                Affichage(General.msg)
                General.msg = "Côte a imposée = " & General.aL & " m"
                Affichage(General.msg)
                General.msg = "Côte b limitée = " & General.bL & " m"
                Affichage(General.msg)

            Case 6 ' a imposée, b imposeé et h libre
                General.msg = "le calcul est effectué avec les côtes a imposée, b imposée et h libre."
                Affichage(General.msg)
                General.msg = "Côte a imposée = " & General.aL & " m"
                Affichage(General.msg)
                General.msg = "Côte b imposée = " & General.bL & " m"
                Affichage(General.msg)

            Case 7 ' a imposée, b imposeé et h imposeé
                General.msg = "le calcul est effectué avec les côtes a imposée, b imposée et h imposée."
                Affichage(General.msg)
                General.msg = "Côte a imposée = " & General.aL & " m"
                Affichage(General.msg)
                General.msg = "Côte b imposée = " & General.bL & " m"
                Affichage(General.msg)
                General.msg = "Côte h imposée = " & General.hL & " m"
                Affichage(General.msg)
        End Select

        selTextSelectionne.TypeText(vbCrLf)

        'III - Chargements
        texte = "III - Chargements :"
        selTextSelectionne.TypeText(texte)
        selTextSelectionne.TypeParagraph()
        ThisDocument.Paragraphs(ThisDocument.Paragraphs.Count - 1).Range.Underline = Word.WdUnderline.wdUnderlineSingle
        ThisDocument.Paragraphs(ThisDocument.Paragraphs.Count - 1).Range.Font.Size = 11
        selTextSelectionne.TypeText(vbCrLf)

        'IIIa - ELU
        texte = "3-1 - A l'ELU"
        Affichage2(texte)
        selTextSelectionne.TypeText(vbCrLf)

        Dim j As Integer

        j = 1
        ' Row 1 of p, mx, mty, Hx and Hy holds the ELU combinations and row 2 the ELS ones.
        ' Columns are read from 1 up to the first one whose N is exactly 0, or up to the last
        ' column, 4; a zero N in the middle hides every combination after it.
        Do While j <= 4 AndAlso General.p(1, j) <> 0.0 'Tant que pas de combinaison nulle
            'Charger les combinaisons dans le document
            General.msg = "Combinaison n°" & j
            Affichage(General.msg)

            ' The My value comes from mty.
            General.msg = "N= " & General.p(1, j) & " Mx= " & General.mx(1, j) & " My= " & General.mty(1, j) & " Hx=" & General.Hx(1, j) & " Hy=" & General.Hy(1, j)
            Affichage(General.msg)

            j += 1
        Loop
        selTextSelectionne.TypeText(vbCrLf)

        'IIIb - ELS
        texte = "3-2 - A l'ELS"
        Affichage2(texte)
        selTextSelectionne.TypeText(vbCrLf)

        ' An ELS list whose first N is 0 gets an explanatory line. The ELU list above has no such
        ' case and leaves its heading with nothing under it.
        If General.p(2, 1) = 0.0 Then
            General.msg = "Pas de combinaison renseignée à l'ELS"
            Affichage(General.msg)
        Else
            j = 1
            Do While j <= 4 AndAlso General.p(2, j) <> 0.0 'Tant que pas de combinaison nulle
                'Charger les combinaisons dans le document
                General.msg = "Combinaison n°" & j
                Affichage(General.msg)

                General.msg = "N= " & General.p(2, j) & " Mx= " & General.mx(2, j) & " My= " & General.mty(2, j) & " Hx=" & General.Hx(2, j) & " Hy=" & General.Hy(2, j)
                Affichage(General.msg)

                j += 1
            Loop
        End If

    End Sub

    ''' <summary>
    ''' Body line in 9 pt.
    ''' </summary>
    Private Sub Affichage(ByVal texte As String)
        selTextSelectionne.TypeText(texte)
        selTextSelectionne.TypeParagraph()
        ThisDocument.Paragraphs(ThisDocument.Paragraphs.Count - 1).Range.Font.Size = 9
    End Sub

    ''' <summary>
    ''' Bold 10 pt line.
    ''' </summary>
    Private Sub Affichage1(ByVal texte As String)
        selTextSelectionne.TypeText(texte)
        selTextSelectionne.TypeParagraph()
        ThisDocument.Paragraphs(ThisDocument.Paragraphs.Count - 1).Range.Font.Size = 10
        ThisDocument.Paragraphs(ThisDocument.Paragraphs.Count - 1).Range.Bold = True
    End Sub

    ''' <summary>
    ''' Underlined 9 pt sub-heading.
    ''' </summary>
    Private Sub Affichage2(ByVal texte As String)
        selTextSelectionne.TypeText(texte)
        selTextSelectionne.TypeParagraph()
        With ThisDocument.Paragraphs(ThisDocument.Paragraphs.Count - 1)
            .Range.Font.Size = 9
            .Range.Underline = Word.WdUnderline.wdUnderlineSingle
        End With
    End Sub

End Module
