' Builds a footing calculation note in a new, hidden Word instance through COM interop, then shows
' it to the user. Note_de_calcul runs three steps in a fixed order. CreationDocument quits any
' earlier instance and opens a blank document. InitialisationDocument sets fonts, headers, footers
' and page numbers, and captures the shared Selection. EcrireFichier types every section through
' that Selection, reading shared variables such as geom, calcc, assa and nbarA, which it only
' formats and prints. The Affichage helpers each type one line, close the paragraph and format the
' paragraph just finished; errors other than one tested number quit Word and are rethrown.
Option Explicit On

Imports Word = Microsoft.Office.Interop.Word
Imports System.Windows
Imports System.Runtime.InteropServices

''' <summary>
''' The Word application, document and Selection are held at module level so that the creation,
''' setup, writing and cleanup routines share one instance. A second call to Note_de_calcul quits
''' the earlier Word before creating a new one.
''' </summary>
Module Affichage_Note_de_Calcul

#Region "Declaration des variables globales"
    ''' <summary>
    ''' Set by CreationDocument and reset to Nothing by DestructionDocument. A Nothing value is how
    ''' DestructionDocument knows there is no instance to quit.
    ''' </summary>
    Friend WithEvents ThisApplication As Word.Application
    Friend WithEvents ThisDocument As Word.Document
    ''' <summary>
    ''' Live Word Selection captured at the end of InitialisationDocument. Every TypeText and
    ''' TypeParagraph call goes through it, so EcrireFichier and the Affichage helpers must not run
    ''' before that setup step. Nothing else may move the selection while the note is being typed,
    ''' or lines would land in the wrong place.
    ''' </summary>
    Dim selTextSelectionne As Word.Selection
    Dim cDerniereLettre As Char

#End Region

    'For doc in word
    Public Sub Note_de_calcul()

        ' Order matters here. CreationDocument assigns ThisApplication and ThisDocument,
        ' InitialisationDocument needs both and sets selTextSelectionne, and EcrireFichier needs
        ' all three. Word stays hidden until the whole note is typed, then becomes visible and is
        ' left open for the user.
        Try
            CreationDocument()                          'creation
            InitialisationDocument()                    'initiaslisation
            EcrireFichier()                             ' ecriture
            ThisApplication.Visible = True


        Catch Errs As Exception

            'Si le document a été fermé par l'utilisateur avant l'executiond e ces commandes
            'il n'y a pas d'erreur
            If Err.Number = 5825 Then
            Else
                ' For any other error, Word is quit without saving and the references are cleared
                ' before the caught exception is rethrown to the caller. When the one tested
                ' number matches, the exception is swallowed and the Word instance is left as it
                ' is.
                DestructionDocument()
                Throw Errs

            End If

        End Try

    End Sub

    '****************************************************
    ' Creation du document : note de calcul
    '****************************************************
    Private Sub CreationDocument()

        ' Destruction si necessaire du document précédent
        DestructionDocument()

        ' Création d'une instance de l'application Word
        ThisApplication = New Word.ApplicationClass

        ' Word is created hidden so the user does not see the text being typed. Note_de_calcul
        ' sets Visible back to True only after EcrireFichier finishes.
        ThisApplication.Visible = False

        ' Create a new document
        ThisDocument = ThisApplication.Documents.Add()

    End Sub

    '**************************************************************
    ' Configuration initiale du Document
    '**************************************************************
    Private Sub InitialisationDocument()

        ' Initialisation de la Police & format par defaut
        ThisDocument.Range.Font.Name = "arial"

        'Pas de bord de marge par colonne --> 1 seul texte pour le tableau
        ThisDocument.PageSetup.TextColumns.SetCount(1)

        'Prise en compte des pages paires et impaires dans les formats de pages
        ThisDocument.PageSetup.OddAndEvenPagesHeaderFooter = True

        'En-tête de page en pages paires
        ThisDocument.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterEvenPages).Range.Text = "Poteau en béton armé: note de calcul"
        ' Formatting is applied after the text is set, on the whole header range, so it covers the
        ' text just written. Even-page headers only appear because odd and even headers were
        ' switched on above; without that, Word uses the primary header on every page.
        ThisDocument.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterEvenPages).Range.Font.Name = "arial"
        ThisDocument.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterEvenPages).Range.Italic = True
        ThisDocument.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterEvenPages).Range.Font.Size = 10

        'En-tête de page en pages impaires
        ThisDocument.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Text = vbTab & vbTab & "Note de calcul"
        ' Once odd and even headers are on, the primary header serves the odd pages. The two
        ' leading tabs move the text along the header's tab stops instead of leaving it at the
        ' left margin.
        ThisDocument.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Font.Name = "arial"
        ThisDocument.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Italic = True
        ThisDocument.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Font.Size = 10

        'Pied de page en pages paires
        ThisDocument.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterEvenPages).Range.Font.Name = "arial"
        ' Even-page footers get only font settings, with no text and no page numbers, so even
        ' pages show an empty footer.
        ThisDocument.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterEvenPages).Range.Italic = True
        ThisDocument.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterEvenPages).Range.Font.Size = 10

        'Pied de page en pages impaires
        ThisDocument.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Font.Name = "arial"
        ThisDocument.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Italic = True
        ThisDocument.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Font.Size = 10
        ' Page numbers are added only to the odd-page footer, aligned to the outer edge of the
        ' page.
        ThisDocument.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers.Add(Word.WdPageNumberAlignment.wdAlignPageNumberOutside)

        ' Restarting numbering at this section with StartingNumber 1 makes the first page number 1
        ' whatever the document's default numbering is.
        ThisDocument.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers.RestartNumberingAtSection = True
        ThisDocument.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers.StartingNumber = 1

        ' Selecting the whole, still empty, document and keeping Word's Selection object gives all
        ' later typing one shared insertion point. Each TypeText call replaces the selection and
        ' leaves it collapsed after the inserted text, so lines are appended in call order.
        ThisDocument.Range().Select()
        selTextSelectionne = ThisApplication.Selection

    End Sub

    '**************************************************************************
    'Destruction du document
    '**************************************************************************
    Private Sub DestructionDocument()

        ' Processed any pending events
        System.Windows.Forms.Application.DoEvents()

        ' Fermeture de Word sans enregistrer
        If Not (ThisApplication Is Nothing) Then
            ' Any COMException from Quit is ignored, so the two references below are still cleared
            ' and a new instance can be created on the next run.
            Try

                ThisApplication.Quit(Word.WdSaveOptions.wdDoNotSaveChanges)

            Catch ex As COMException

            End Try

        End If

        ' Clean up
        ThisDocument = Nothing
        ' Clearing both references marks the module as having no Word instance, so a later
        ' DestructionDocument call skips Quit.
        ThisApplication = Nothing

    End Sub

    '*****************************************************************************
    ' ECRITURE DU FICHIER 
    '*****************************************************************************

    Private Sub EcrireFichier()

        ' These locals hold intermediate areas and the formatted strings typed into the note. as2
        ' and as2v are reused in several units as the branches go: bar areas in m2, mesh values in
        ' cm2/m, and totals in cm2. Check the branch before reusing either one.
        Dim as21, as22, as2 As Double
        Dim AsAh As Single
        Dim as2v1, as2v2, as2v As Double
        Dim AsBh As Single
        Dim momentA, momentB, AS1, as1h, as1b, as1bh As Double
        Dim bn As Boolean

        Dim espaceS, espaceSv, theoriqueA, theoriqueB As String
        Dim sectionA, sectionB, sectionAh, sectionBh As String
        Dim sNbarA, sNbarB, sNbarAh, sNbarBh, sNbha As String
        Dim phiAmm, phiBmm, phiAhmm, phiBhmm As String
        Dim sectionPrevueB, sectionPrevueA As String
        Dim sectionPrevueAh, sectionPrevueBh As String
        Dim longueurA, longueurB As String
        Dim phiV, espV As String
        Dim sNtaumax, sTaumax, sTaul, sTaull, Vuvar, vulimvar As String
        Dim bv As String
        Dim bo As String
        Dim texte As String
        Dim bp As Boolean
        Dim c As Integer
        Dim tassementConsolidation, tassementDeviatorique, tassementTotal As String
        Dim Be As Single
        Dim sigsp, limiteBe As String

        ' Ajout d'une tabulation
        ThisDocument.Paragraphs.Item(ThisDocument.Paragraphs.Count).TabStops.Add(212.64531!, Word.WdTabAlignment.wdAlignTabRight)
        selTextSelectionne.TypeText(vbTab)

        'For doc of word
        'titre
        selTextSelectionne.TypeText("Note de Calcul")
        ' TypeParagraph closes the title paragraph and starts a new empty one, so the title is now
        ' paragraph Count - 1. That paragraph is then set to not bold, blue and 14 pt. The same
        ' Count - 1 pattern follows every line typed in this module.
        selTextSelectionne.TypeParagraph()
        ThisDocument.Paragraphs.Item(ThisDocument.Paragraphs.Count - 1).Range.Bold = 0
        ThisDocument.Paragraphs.Item(ThisDocument.Paragraphs.Count - 1).Range.Font.Color = Word.WdColor.wdColorBlue
        ThisDocument.Paragraphs.Item(ThisDocument.Paragraphs.Count - 1).Range.Font.Size = 14
        '
        selTextSelectionne.TypeText(vbCrLf)

        ' I - Etat Limite Ultime de Résistance :
        bo = "I - Etat Limite Ultime de Résistance :"
        selTextSelectionne.TypeText(bo)
        selTextSelectionne.TypeParagraph()
        ThisDocument.Paragraphs.Item(ThisDocument.Paragraphs.Count - 1).Range.Underline = 1
        ThisDocument.Paragraphs.Item(ThisDocument.Paragraphs.Count - 1).Range.Font.Size = 11
        selTextSelectionne.TypeText(vbCrLf)

        ' I-1 - Vérification des dimensions de la semelle et des contraintes sur le sol
        bo = "I-1 - Dimension de la semelle et vérification des contraintes sur le sol"
        ' Sub-headings go through Affichage2, which underlines them at 9 pt.
        Affichage2(bo)
        selTextSelectionne.TypeText(vbCrLf)

        ' F_a, F_h and F_q are assigned here and reused in the texts below, with q shown to three
        ' decimals. F_qelu is q times 1.33, so q = 0.300 prints as 0.399.
        F_a = Format(a, "#0.00")
        F_h = Format(h, "#0.00")
        F_q = Format(q, "#0.000")
        Dim F_qelu As String = Format(q * 1.33, "#0.000")
        Dim F_smax As String = Format(smax, "#0.000")
        ' The "##" pattern forces no digit, so a zero combination number prints as an empty string
        ' rather than 0, while 3 prints as 3.
        Dim F_nsmax As String = Format(nsmax, "##")
        ' geom selects the footing layout shown in the text: 1 isolated (square when a = b,
        ' otherwise rectangular), 2 strip, 3 unreinforced strip. Any other value prints nothing in
        ' this section.
        Select Case geom
            Case 1
                F_b = Format(b, "#0.00")
                ' Exact equality of the two Double values decides between the square and
                ' rectangular labels.
                If a = b Then
                    bv = "carrée"
                Else
                    bv = "rectangulaire"
                End If
                bo = " Semelle " & bv & " de dimension " & F_a & " m x" & F_b & " m"
                Affichage(bo)
                bo = " hauteur : " & F_h & " m"
                Affichage(bo)
                bo = "combinaison la plus défavorable n° " & F_nsmax & " (ELU)"
                Affichage(bo)
                ' The soil pressure text depends on whether calcc(1) or calcc(2) equals 2. Only
                ' then is the combination table consulted. Otherwise the footing is described as
                ' under a centred load with uniform pressure.
                If calcc(1) = 2.0# Or calcc(2) = 2.0# Then
                    bp = False
                    ' bp becomes True when any of comb(1, 1) to comb(1, 4) equals 1, and the
                    ' printed limit is then 1.33 times q instead of q. For example, comb(1, 3) = 1
                    ' picks the 1.33 line even if the other three are 0.
                    For c = 1 To 4
                        If comb(1, c) = 1.0# Then bp = True
                    Next
                    If bp = True Then
                        bv = "p = " & F_smax & " < 1.33xq = " & F_qelu & " MPa ---> OK"
                        Affichage(bv)
                    Else
                        bv = "p = " & F_smax & " < q = " & F_q & " MPa ---> OK"
                        Affichage(bv)
                    End If
                Else
                    bv = "Semelle sous charge verticale centrée"
                    Affichage(bv)
                    bv = "La contrainte du sol est répartie uniformément sous la semelle. Celle-ci vaut :"
                    Affichage(bv)
                    bv = "p = " & F_smax & " < q = " & F_q & " MPa ---> OK"
                    Affichage(bv)
                End If

            ' The strip case uses the same logic as the isolated footing, with one dimension only
            ' and the pressure text split over more lines. The single Affichage after the inner If
            ' prints whichever line bp chose.
            Case 2
                bo = " Semelle filante de largeur " & F_a & " m "
                Affichage(bo)
                bo = " hauteur : " & F_h & " m"
                Affichage(bo)
                bo = "combinaison la plus défavorable n° " & F_nsmax & " (ELU)"
                Affichage(bo)
                If calcc(1) = 2.0# Or calcc(2) = 2.0# Then
                    bp = False
                    For c = 1 To 4
                        If comb(1, c) = 1.0# Then bp = True
                    Next
                    If bp = True Then
                        bv = "p = " & F_smax & " < 1.33xq = " & F_qelu & " MPa ---> OK"
                    Else
                        bv = "p = " & F_smax & " < q = " & F_q & " MPa ---> OK"
                    End If
                    Affichage(bv)
                Else
                    bv = "Semelle sous charge verticale centrée"
                    Affichage(bv)
                    bv = "La contrainte du sol est répartie uniformément sous la semelle."
                    Affichage(bv)
                    bv = "Celle-ci vaut :"
                    Affichage(bv)
                    bv = "p = " & F_smax & " < q = " & F_q & " MPa ---> OK"
                    Affichage(bv)
                End If

            ' The unreinforced strip always uses the centred-load text; calcc and comb are not
            ' read for it.
            Case 3
                bo = " Semelle filante non armée :"
                Affichage(bo)
                bo = "de largeur " & F_a & " m. et hauteur : " & F_h & " m."
                Affichage(bo)
                bo = "combinaison la plus défavorable n° " & F_nsmax & " (ELU)"
                Affichage(bo)
                bo = "Semelle sous charge verticale centrée"
                Affichage(bo)
                bo = "La contrainte du sol est répartie uniformément sous la semelle."
                Affichage(bo)
                bo = "Celle-ci vaut :"
                Affichage(bo)
                bo = "p = " & F_smax & " < q = " & F_q & " MPa ---> OK"
                Affichage(bo)

        End Select

        selTextSelectionne.TypeText(vbCrLf)

        ' I-2 - Calcul section acier bas semelle
        bo = "I-2 - Calcul section acier bas semelle"
        Affichage2(bo)
        selTextSelectionne.TypeText(vbCrLf)

        ' Four parallel tables are indexed 0 to 10, so one index gives a mesh's name in nomST, its
        ' areas in sp and spb, and its repST value. NLit_TS entries index these arrays below, so
        ' any value outside 0 to 10 raises IndexOutOfRangeException.
        Dim repST(10) As Integer
        'on créer un tableau des sections reparties pour les treillis soudés
        repST(0) = 200 ' ST 10
        repST(1) = 300 ' ST 20 
        repST(2) = 300 ' ST 25 
        repST(3) = 300 ' ST 30 
        repST(4) = 300 ' ST 35 
        repST(5) = 300 ' ST 45 
        repST(6) = 300 ' ST 50 
        repST(7) = 200 ' ST 60
        repST(8) = 150 ' ST 25 C
        repST(9) = 100 ' ST 40 C
        repST(10) = 100 ' ST 65 C
        Dim nomST(10) As String
        nomST(0) = "ST 10"
        nomST(1) = "ST 20"
        nomST(2) = "ST 25"
        nomST(3) = "ST 30"
        nomST(4) = "ST 35"
        nomST(5) = "ST 45"
        nomST(6) = "ST 50"
        nomST(7) = "ST 60"
        nomST(8) = "ST 25C"
        nomST(9) = "ST 40C"
        nomST(10) = "ST 65C"
        ' sp supplies the area printed along A and spb the area printed along B, shown in the text
        ' as //A and //B.
        Dim sp(10) As Single
        'on crée un tableau contenant l'aire des sections de TS en cm2/mL
        sp(0) = 1.19
        sp(1) = 1.88
        sp(2) = 2.57
        sp(3) = 2.83
        sp(4) = 3.85
        sp(5) = 4.24
        sp(6) = 5.03
        sp(7) = 6.36
        sp(8) = 2.57
        sp(9) = 3.85
        sp(10) = 6.36
        Dim spb(10) As Single
        'on crée un tableau contenant l'aire de la section transversale des sections de TS en cm2/mL
        spb(0) = 1.19
        spb(1) = 1.28
        spb(2) = 1.28
        spb(3) = 1.28
        spb(4) = 1.28
        spb(5) = 1.68
        spb(6) = 1.68
        spb(7) = 2.51
        spb(8) = 2.57
        spb(9) = 3.85
        spb(10) = 6.36


        'on arrondit toutes les grandeurs
        'AS1 en cm2/ml
        sectionA = Format(assa * 10000.0#, "#0.00")
        sectionB = Format(assb * 10000.0#, "#0.00")

        'AS1 (nombre,section en m2 puis mm2) suivant a et b en cm2
        as2 = CSng(nbarA * phiA ^ 2.0# * Math.PI / 4.0#)
        as2v = CSng(nbarB * phib ^ 2.0# * Math.PI / 4.0#)
        sectionPrevueA = Format(as2 * 10000.0#, "#0.00")
        sectionPrevueB = Format(as2v * 10000.0#, "#0.00")

        'espacement ds la semelle
        espaceS = Format(espa * 100.0#, "#0.0")
        espaceSv = Format(espb * 100.0#, "#0.0")

        'nombre de barres
        sNbarA = Format(nbarA, "##")
        sNbarB = Format(nbarB, "##")
        'diamètre en mm
        phiAmm = Format(phiA * 1000.0#, "##")
        phiBmm = Format(phib * 1000.0#, "##")

        ' momentA and momentB take the maximum moments ms1 for the governing combinations only
        ' when the beam method (calcc = 2) applies in that direction. When it does not, they stay
        ' at 0.
        If calcc(1) = 2.0# And calcc(2) = 2.0# Then
            momentA = ms1(nasacomb)              ' pour a
            momentB = ms1(nasbcomb)             'pour b
        Else
            If calcc(1) = 2.0# Then momentA = ms1(nasacomb) 'pour a
            If calcc(2) = 2.0# Then momentB = ms1(nasbcomb) 'pour b
        End If

        ' These four columns of F_p row 1 are refreshed here, before nsmax, nasacomb and nasbcomb
        ' select one of them in the steel texts below.
        For c = 1 To 4
            F_p(1, c) = Format(p(1, c), "#0.000")
        Next

        ' The steel text has two main branches. In the first, both directions have calcc = 1 and
        ' only the strut-method (bielles) text is printed. In the other, at least one direction
        ' differs and moment texts appear. Each branch then splits by geom, by Type_acier (1 mesh,
        ' 2 bars) and, for mesh, by nbLit (the number of mesh layers).
        If calcc(1) = 1.0# And calcc(2) = 1.0# Then
            Select Case geom
                Case 1        '(semelle carree ou rectangulaire)
                    Select Case Type_acier
                        Case 1        'acier TS
                            Select Case nbLit
                                Case 1
                                    ' The mesh name is stored in bv first. The intermediate lines
                                    ' use texte, so bv still holds that name when the "prévu" line
                                    ' is built below.
                                    bv = nomST(NLit_TS(1))
                                    ' From here on, as2 and as2v switch units. They hold the mesh
                                    ' table values in cm2/m rather than the bar areas in m2
                                    ' computed above, and sectionPrevueA and sectionPrevueB are
                                    ' formatted from them directly, with no factor of 10000.
                                    as2 = sp(NLit_TS(1))              'ne marche qu'avec des acier en TS !!!!!!!!!!!!!
                                    sectionPrevueA = Format(as2, "#0.00")
                                    as2v = spb(NLit_TS(1))
                                    sectionPrevueB = Format(as2v, "#0.00")
                                    texte = "Suivant méthode des bielles :"
                                    Affichage(texte)
                                    texte = " charge verticale maximale = " & F_p(1, nsmax) & " MN"
                                    Affichage(texte)
                                    texte = " Soit // à A : As = " & sectionA & " cm2 et // à B : As = " & sectionB & " cm2"
                                    Affichage(texte)
                                    bv = "---> prévu un treillis soudés:" & bv & " (//A  " & sectionPrevueA & " cm2/m et //B " & sectionPrevueB & " cm2/m)"
                                    Affichage(bv)
                                    ' Per-metre values become totals here: the A value is
                                    ' multiplied by b and the B value by a. If b were 2.00, sp =
                                    ' 1.88 would print a total of 3.76.
                                    as2 *= b
                                    as2v *= a
                                    sectionPrevueA = Format(as2, "#0.00")
                                    sectionPrevueB = Format(as2v, "#0.00")
                                    bv = "pour un total de " & sectionPrevueA & " cm2 //A et " & sectionPrevueB & " cm2 //B"
                                    Affichage(bv)
                                    ' Extra bars along B are mentioned only when nbarB is
                                    ' non-zero.
                                    If nbarB <> 0 Then
                                        bo = "Renforcé par " & sNbarB & " HA" & phiBmm & " filant."
                                        Affichage(bo)
                                    End If

                                Case 2        ' cas avec 2 couches de treillis soudés
                                    bv = "Suivant méthode des bielles :"
                                    Affichage(bv)
                                    bv = " charge verticale maximale = " & F_p(1, nsmax) & " MN"
                                    Affichage(bv)
                                    bv = " Soit // à A : As = " & sectionA & " cm2 et // à B : As = " & sectionB & " cm2"
                                    Affichage(bv)
                                    bv = "---> prévu deux treillis soudés:"
                                    Affichage(bv)
                                    ' For two layers, each layer's A and B values are kept in
                                    ' as21/as2v1 and as22/as2v2 before as2 and as2v are
                                    ' overwritten. The total is their sum times b for A, or times
                                    ' a for B. With ST 20 and ST 30, A gives (1.88 + 2.83) × b.
                                    bv = nomST(NLit_TS(2))                                 'premières dimensions de TS       
                                    as2 = sp(NLit_TS(2))                                   'ne marche qu'avec des acier TS             au niveau a
                                    sectionPrevueA = Format(as2, "#0.00")
                                    as2v = spb(NLit_TS(2))                                 'ne marche qu'avec des acier en TS           !!!!!!!!!!!!!au niveau b
                                    as21 = as2
                                    as2v1 = as2v
                                    sectionPrevueA = Format(as2, "#0.00")
                                    sectionPrevueB = Format(as2v, "#0.00")
                                    bv = " premier lit: " & bv & " (//A  " & sectionPrevueA & " cm2/m et //B " & sectionPrevueB & " cm2/m)"
                                    Affichage(bv)
                                    bv = nomST(NLit_TS(3))                             'deuxièmes dimensions de TS      
                                    as2 = sp(NLit_TS(3))                               'ne marche qu'avec des acier en TS   sections pour deuxieme lit     au niveau a
                                    sectionPrevueA = Format(as2, "#0.00")
                                    as2v = spb(NLit_TS(3))                             'ne marche qu'avec des acier en TS  :  !!!!!!!!!!!!section pour deuxieme lit   au niveau b
                                    as22 = as2
                                    as2v2 = as2v
                                    sectionPrevueA = Format(as2, "#0.00")
                                    sectionPrevueB = Format(as2v, "#0.00")
                                    bv = " deuxième lit: " & bv & " (//A  " & sectionPrevueA & " cm2/m et //B " & sectionPrevueB & " cm2/m)"
                                    Affichage(bv)
                                    as2 = (as21 + as22) * b
                                    as2v = (as2v1 + as2v2) * a
                                    sectionPrevueA = Format(as2, "#0.00")
                                    sectionPrevueB = Format(as2v, "#0.00")
                                    bv = "pour un total de " & sectionPrevueA & " cm2 //A et " & sectionPrevueB & " cm2 //B"
                                    Affichage(bv)
                            End Select

                        Case 2      'acier FeE 400
                            bv = "Suivant méthode des bielles :"
                            Affichage(bv)
                            bv = " charge verticale maximale = " & F_p(1, nsmax) & " MN"
                            Affichage(bv)
                            ' sectionPrevueA and sectionPrevueB still hold the bar areas in cm2
                            ' computed before the branch.
                            bv = " Soit suivant a : As = " & sectionA & " cm2 ---> prévu " & sNbarA & " HA " & phiAmm & "  soit ( " & sectionPrevueA & " cm2)"
                            Affichage(bv)
                            bv = "                  espacement entre aciers : " & espaceS & " cm"
                            Affichage(bv)
                            bv = "        suivant b : As = " & sectionB & " cm2 ---> prévu " & sNbarB & " HA " & phiBmm & "  soit ( " & sectionPrevueB & " cm2)"
                            Affichage(bv)
                            bv = "                  espacement entre aciers : " & espaceSv & " cm"
                            Affichage(bv)
                    End Select
                Case 2     '(semelle filante)
                    Select Case Type_acier
                        Case 1     'acier TS
                            ' Strip values stay per metre. The sp value is printed as the mesh
                            ' along a, and the spb value is printed as the continuous longitudinal
                            ' section. Neither is multiplied by a or b.
                            Select Case nbLit
                                Case 1
                                    as2 = sp(NLit_TS(1))
                                    sectionPrevueA = Format(as2, "#0.00")
                                    as2v = spb(NLit_TS(1))
                                    sectionPrevueB = Format(as2v, "#0.00")
                                    bv = "Suivant méthode des bielles :"
                                    Affichage(bv)
                                    bv = " charge verticale maximale = " & F_p(1, nsmax) & " MN/ml"
                                    Affichage(bv)
                                    bv = nomST(NLit_TS(1))
                                    bv = " Soit suivant a : As = " & sectionA & " cm2/ml ---> prévu un treillis soudé  " & bv & " ( " & sectionPrevueA & " cm2/m)"
                                    Affichage(bv)
                                    bv = " Dans le sens de la longueur de la semelle, le treillis soudé est filant et représente une section de " & sectionPrevueB & " cm2/m"
                                    Affichage(bv)
                                    If nbarB <> 0 Then
                                        bv = "Renforcé par " & sNbarB & " HA" & phiBmm & " filant."
                                        Affichage(bv)
                                    End If
                                ' With two layers on a strip, only the sp values of both layers
                                ' are printed, one per line. No total and no spb value is shown.
                                Case 2         '(presence de 2 treillis soudés superposés)
                                    bv = "Suivant méthode des bielles :"
                                    Affichage(bv)
                                    bv = " charge verticale maximale = " & F_p(1, nsmax) & " MN/ml"
                                    Affichage(bv)
                                    bv = " Soit suivant a : As = " & sectionA & " cm2/ml ---> prévu deux treillis soudés:"
                                    Affichage(bv)
                                    bv = nomST(NLit_TS(2))                            'premières dimensions
                                    as2 = sp(NLit_TS(2))                              'sections pour premier lit de TS
                                    sectionPrevueA = Format(as2, "#0.00")
                                    bv = " premier lit: " & bv & " ( " & sectionPrevueA & " cm2/m)"
                                    Affichage(bv)
                                    bv = nomST(NLit_TS(3))                           'deuxièmes dimensions
                                    as2 = sp(NLit_TS(3))                             'sections pour deuxieme lit de TS
                                    sectionPrevueA = Format(as2, "#0.00")
                                    bv = " deuxième lit: " & bv & " ( " & sectionPrevueA & " cm2/m)"
                                    Affichage(bv)
                                    bv = " Dans le sens de la longueur de la semelle, les treillis soudés sont superposés et filants."
                                    Affichage(bv)
                            End Select

                        ' Along a the text uses per-metre units (cm2/ml and HA /ml), while the B
                        ' line keeps the plain cm2 wording of the isolated case.
                        Case 2       'acier FeE 400
                            bv = "Suivant méthode des bielles :"
                            Affichage(bv)
                            bv = " charge verticale maximale = " & F_p(1, nsmax) & " MN/ml"
                            Affichage(bv)
                            bv = " Soit suivant a : As = " & sectionA & " cm2/ml" & " ---> prévu " & sNbarA & " HA " & phiAmm & " /ml ( " & sectionPrevueA & " cm2/ml)"
                            Affichage(bv)
                            bv = "                  espacement entre aciers : " & espaceS & " cm"
                            Affichage(bv)
                            bv = "        suivant b : As = " & sectionB & " cm2 ---> prévu " & sNbarB & " HA " & phiBmm & "  soit ( " & sectionPrevueB & " cm2)"
                            Affichage(bv)
                            bv = "                  espacement entre aciers : " & espaceSv & " cm"
                            Affichage(bv)
                    End Select

                ' For an unreinforced footing, the only steel is the tie, and sectionB is the
                ' value compared. With mesh, sectionPrevueB is the section per metre from sp times
                ' the width a.
                Case 3        '(semelle non armée --> filante avec section acier= section de chainage
                    Select Case Type_acier
                        Case 1       'acier TS
                            as2 = sp(NLit_TS(1)) * a
                            sectionPrevueB = Format(as2, "#0.00")
                            bv = "Chainage de principe suivant article 2,53 du DTU 13.12 :"
                            Affichage(bv)
                            bv = nomST(NLit_TS(1))
                            bv = " Soit : As = " & sectionB & " cm2 ---> prévu un treillis soudé  " & bv & " ( " & sectionPrevueB & " cm2 sur la largeur de la semelle)"
                            Affichage(bv)
                        Case 2       'acier FeE 400
                            bv = "Chainage de principe suivant article 2,53 du DTU 13.12 :"
                            Affichage(bv)
                            ' For bars, sectionPrevueB keeps the bar area from nbarB and phib
                            ' formatted before the branch.
                            bv = " Soit : As = " & sectionB & " cm2 ---> prévu " & sNbarB & " HA " & phiBmm & " ( " & sectionPrevueB & " cm2)"
                            Affichage(bv)
                    End Select
            End Select
        Else              'donc un des deux ELS est predominant (en tout cas presence de ELS)
            ' Here at least one direction does not have calcc = 1. The mesh texts still follow the
            ' strut method, while the bar case prints beam-method text for the direction whose
            ' calcc is 2.
            Select Case geom
                Case 1        '(semelle carree ou rectangulaire)

                    Select Case Type_acier
                        Case 1        'acier TS
                            Select Case nbLit
                                Case 1
                                    bv = nomST(NLit_TS(1))
                                    as2 = sp(NLit_TS(1))              'ne marche qu'avec des acier en TS !!!!!!!!!!!!!
                                    sectionPrevueA = Format(as2, "#0.00")
                                    as2v = spb(NLit_TS(1))
                                    sectionPrevueB = Format(as2v, "#0.00")
                                    bo = "Suivant méthode des bielles :"
                                    Affichage(bo)
                                    bo = " charge verticale maximale = " & F_p(1, nsmax) & " MN"
                                    Affichage(bo)
                                    bo = " Soit // à A : As = " & sectionA & " cm2 et // à B : As = " & sectionB & " cm2"
                                    Affichage(bo)
                                    bo = "---> prévu un treillis soudés:" & bv & " (//A  " & sectionPrevueA & " cm2/m et //B " & sectionPrevueB & " cm2/m)"
                                    Affichage(bo)
                                    as2 *= b
                                    as2v *= a
                                    sectionPrevueA = Format(as2, "#0.00")
                                    sectionPrevueB = Format(as2v, "#0.00")
                                    bo = "pour un total de " & sectionPrevueA & " cm2 //A et " & sectionPrevueB & " cm2 //B"
                                    Affichage(bo)
                                    If nbarB <> 0 Then
                                        bo = "Renforcé par " & sNbarB & " HA" & phiBmm & " filant."
                                        Affichage(bo)
                                    End If
                                Case 2        ' cas avec 2 couches de treillis soudés
                                    bo = "Suivant méthode des bielles :"
                                    Affichage(bo)
                                    bo = " charge verticale maximale = " & F_p(1, nsmax) & " MN"
                                    Affichage(bo)
                                    bv = " Soit // à A : As = " & sectionA & " cm2 et // à B : As = " & sectionB & " cm2"
                                    Affichage(bv)
                                    bo = "---> prévu deux treillis soudés:"
                                    Affichage(bo)
                                    bv = nomST(NLit_TS(2))                                 'premières dimensions de TS       
                                    as2 = sp(NLit_TS(2))                                   'ne marche qu'avec des acier TS             au niveau a
                                    as2v = spb(NLit_TS(2))                                 'ne marche qu'avec des acier en TS           !!!!!!!!!!!!!au niveau b
                                    as21 = as2
                                    as2v1 = as2v
                                    sectionPrevueA = Format(as2, "#0.00")
                                    sectionPrevueB = Format(as2v, "#0.00")
                                    bo = " premier lit: " & bv & " (//A  " & sectionPrevueA & " cm2/m et //B " & sectionPrevueB & " cm2/m)"
                                    Affichage(bo)
                                    bv = nomST(NLit_TS(3))                             'deuxièmes dimensions de TS      
                                    as2 = sp(NLit_TS(3))                               'ne marche qu'avec des acier en TS   sections pour deuxieme lit     au niveau a
                                    as2v = spb(NLit_TS(3))                             'ne marche qu'avec des acier en TS  :  !!!!!!!!!!!!section pour deuxieme lit   au niveau b
                                    as22 = as2
                                    as2v2 = as2v
                                    sectionPrevueA = Format(as2, "#0.00")
                                    sectionPrevueB = Format(as2v, "#0.00")
                                    bo = " deuxième lit: " & bv & " (//A  " & sectionPrevueA & " cm2/m et //B " & sectionPrevueB & " cm2/m)"
                                    Affichage(bo)
                                    as2 = (as21 + as22) * b
                                    as2v = (as2v1 + as2v2) * a
                                    sectionPrevueA = Format(as2, "#0.00")
                                    sectionPrevueB = Format(as2v, "#0.00")
                                    bo = "pour un total de " & sectionPrevueA & " cm2 //A et " & sectionPrevueB & " cm2 //B"
                                    Affichage(bo)
                            End Select

                        Case 2      'acier FeE 400
                            ' If calcc(1) is 2, A uses the beam text with momentA, and B uses the
                            ' strut text with the load of combination nasbcomb. Otherwise the
                            ' roles swap: B gets momentB and A the load of combination nasacomb. A
                            ' moment that was never set prints as 0.000.
                            If calcc(1) = 2.0# Then
                                sigsp = Format(momentA, "#0.000")
                                bo = "Suivant méthode des poutres pour les aciers // à A:"
                                Affichage(bo)
                                bo = " Moment Max. suivant a = " & sigsp & " MN.m"
                                Affichage(bo)
                                bo = " Soit suivant a : As = " & sectionA & " cm2 ---> prévu " & sNbarA & " HA " & phiAmm & "  soit ( " & sectionPrevueA & " cm2)"
                                Affichage(bo)
                                bo = "                  espacement entre aciers : " & espaceS & " cm"
                                Affichage(bo)
                                bo = "Suivant méthode des bielles pour les aciers // à B:"
                                Affichage(bo)
                                bo = " charge verticale maximale = " & F_p(1, nasbcomb) & " MN"
                                Affichage(bo)
                                bo = " Soit suivant B : As = " & sectionB & " cm2 ---> prévu " & sNbarB & " HA " & phiBmm & "  soit ( " & sectionPrevueB & " cm2)"
                                Affichage(bo)
                                bo = "                  espacement entre aciers : " & espaceSv & " cm"
                                Affichage(bo)
                            Else
                                sigsp = Format(momentB, "#0.000")
                                bo = "Suivant méthode des poutres pour les aciers // à B:"
                                Affichage(bo)
                                bo = " Moment Max. suivant b = " & sigsp & " MN.m"
                                Affichage(bo)
                                bo = " Soit suivant B : As = " & sectionB & " cm2 ---> prévu " & sNbarB & " HA " & phiBmm & "  soit ( " & sectionPrevueB & " cm2)"
                                Affichage(bo)
                                bo = "                  espacement entre aciers : " & espaceSv & " cm"
                                Affichage(bo)
                                bo = "Suivant méthode des bielles pour les aciers // à A:"
                                Affichage(bo)
                                bo = " charge verticale maximale = " & F_p(1, nasacomb) & " MN"
                                Affichage(bo)
                                bo = " Soit suivant A : As = " & sectionA & " cm2 ---> prévu " & sNbarA & " HA " & phiAmm & "  soit ( " & sectionPrevueA & " cm2)"
                                Affichage(bo)
                                bo = "                  espacement entre aciers : " & espaceS & " cm"
                                Affichage(bo)
                            End If
                    End Select

                Case 2     '(semelle filante)
                    ' For strip footings, only the moment along a (momentA) is printed. momentA
                    ' holds a value only when calcc(1) = 2.
                    sigsp = Format(momentA, "#0.000")
                    Select Case Type_acier
                        Case 1     'acier TS
                            Select Case nbLit
                                Case 1
                                    bv = nomST(NLit_TS(1))
                                    as2 = sp(NLit_TS(1))              'ne marche qu'avec des acier en TS !!!!!!!!!!!!!
                                    sectionPrevueA = Format(as2, "#0.00")
                                    as2v = spb(NLit_TS(1))
                                    sectionPrevueB = Format(as2v, "#0.00")
                                    bv = "Suivant méthode des poutres pour les aciers // à A:"
                                    Affichage(bv)
                                    bv = " Moment Max. suivant a = " & sigsp & " MN.m/ml"
                                    Affichage(bv)
                                    bv = " Soit suivant a : As = " & sectionA & " cm2/ml" & " ---> prévu un treillis soudé  " & nomST(NLit_TS(1)) & " ( " & sectionPrevueA & " cm2/m)"
                                    Affichage(bv)
                                    bv = " Dans le sens de la longueur de la semelle, le treillis soudé est filant et représente une section de " & sectionPrevueB & " cm2/m"
                                    Affichage(bv)
                                    If nbarB <> 0 Then
                                        bv = "Renforcé par " & sNbarB & " HA" & phiBmm & " filant."
                                        Affichage(bv)
                                    End If
                                Case 2
                                    bv = "Suivant méthode des poutres pour les aciers // à A:"
                                    Affichage(bv)
                                    bv = " Moment Max. suivant a = " & sigsp & " MN.m/ml"
                                    Affichage(bv)
                                    bv = " Soit suivant a : As = " & sectionA & " cm2/ml" & " ---> prévu deux treillis soudés:"
                                    Affichage(bv)
                                    bv = nomST(NLit_TS(2))                            'premières dimensions
                                    as2 = sp(NLit_TS(2))                              'sections pour premier lit de TS
                                    sectionPrevueA = Format(as2, "#0.00")
                                    bv = " premier lit: " & bv & " ( " & sectionPrevueA & " cm2/m)"
                                    Affichage(bv)
                                    bv = nomST(NLit_TS(3))                           'deuxièmes dimensions
                                    as2 = sp(NLit_TS(3))                             'sections pour deuxieme lit de TS
                                    sectionPrevueA = Format(as2, "#0.00")
                                    bv = " deuxième lit: " & bv & " ( " & sectionPrevueA & " cm2/m)"
                                    Affichage(bv)
                                    bv = " Dans le sens de la longueur de la semelle, les treillis soudés sont superposés et filants."
                                    Affichage(bv)


                            End Select

                        ' The bar case labels the moment in MN.m, while the mesh cases use
                        ' MN.m/ml. All of them print the same sigsp.
                        Case 2       'acier FeE 400

                            bv = "Suivant méthode des poutres pour les aciers // à A:"
                            Affichage(bv)
                            bv = " Moment Max. suivant a = " & sigsp & " MN.m"
                            Affichage(bv)
                            bv = " Soit suivant A : As = " & sectionA & " cm2 ---> prévu " & sNbarA & " HA " & phiAmm & "  soit ( " & sectionPrevueA & " cm2)"
                            Affichage(bv)
                            bv = "                  espacement entre aciers : " & espaceS & " cm"
                            Affichage(bv)
                            bv = " Dans le sens de la longueur de la semelle, les aciers sont filants."
                            Affichage(bv)
                            bv = " Soit suivant B : As = " & sectionB & " cm2 ---> prévu " & sNbarB & " HA " & phiBmm & "  soit ( " & sectionPrevueB & " cm2)"
                            Affichage(bv)
                            bv = "                  espacement entre aciers : " & espaceSv & " cm"
                            Affichage(bv)

                    End Select
            End Select
        End If

        ' For isolated footings, the hook text for each side depends only on whether iretA and
        ' iretB are zero, which gives four combinations. The four conditions cover every pair of
        ' values, so exactly two lines are always printed.
        Select Case geom
            Case 1
                'verification si retours
                If iretA = 0.0# And iretB = 0.0# Then
                    bo = "Suivant A :toutes les barres sont prolongées jusqu'aux extrémités mais ne comportent pas de crochets"
                    Affichage(bo)
                    bo = "Suivant B :toutes les barres sont prolongées jusqu'aux extrémités mais ne comportent pas de crochets"
                    Affichage(bo)
                ElseIf iretA = 0.0# And iretB <> 0.0# Then
                    bo = "Suivant A :toutes les barres sont prolongées jusqu'aux extrémités mais ne comportent pas de crochets"
                    Affichage(bo)
                    bo = "Suivant B :toutes les barres sont prolongées jusqu'aux extrémités et comportent des crochets"
                    Affichage(bo)
                ElseIf iretA <> 0.0# And iretB = 0.0# Then
                    bo = "Suivant A :toutes les barres sont prolongées jusqu'aux extrémités et comportent des crochets"
                    Affichage(bo)
                    bo = "Suivant B :toutes les barres sont prolongées jusqu'aux extrémités mais ne comportent pas de crochets"
                    Affichage(bo)
                ElseIf iretA <> 0.0# And iretB <> 0.0# Then
                    bo = "Suivant A :toutes les barres sont prolongées jusqu'aux extrémités et comportent des crochets"
                    Affichage(bo)
                    bo = "Suivant B :toutes les barres sont prolongées jusqu'aux extrémités et comportent des crochets"
                    Affichage(bo)
                End If

            Case 2
                Select Case Type_acier
                    Case 1
                        ' Icrochet values 1 to 3 choose how the mesh ends along A are described.
                        ' Any other value prints nothing here.
                        Select Case Icrochet
                            Case 1
                                bo = "Suivant A :TS avec crochets aux extrémités"
                                Affichage(bo)
                                bo = "Suivant B : TS filants avec recouvrement entre panneaux"
                                Affichage(bo)
                            Case 2
                                bo = "Suivant A :TS sans crochets aux extrémités"
                                Affichage(bo)
                                bo = "Suivant B : TS filants avec recouvrement entre panneaux"
                                Affichage(bo)
                            Case 3
                                bo = "Suivant A :TS superposés et disposés en portefeuille"
                                Affichage(bo)
                                bo = "Suivant B : TS filants avec recouvrement entre panneaux"
                                Affichage(bo)
                        End Select
                    ' For bars on strips, only iretA changes the text. The B line always reports
                    ' continuous bars with laps.
                    Case 2
                        If iretA = 0.0# Then
                            bo = "Suivant A :toutes les barres sont prolongées jusqu'aux extrémités mais ne comportent pas de crochets"
                            Affichage(bo)
                            bo = "Suivant B : barres filantes avec recouvrement"
                            Affichage(bo)
                        Else
                            bo = "Suivant A :toutes les barres sont prolongées jusqu'aux extrémités et comportent des crochets"
                            Affichage(bo)
                            bo = "Suivant B : barres filantes avec recouvrement"
                            Affichage(bo)
                        End If

                End Select

            Case 3
                Select Case Type_acier
                    Case 1
                        bo = "Treilis soudé filant avec recouvrement"
                        Affichage(bo)
                    Case 2
                        bo = "Suivant A :pas de barres "
                        Affichage(bo)
                        bo = "Suivant B : barres filantes avec recouvrement"
                        Affichage(bo)
                End Select
        End Select

        selTextSelectionne.TypeText(vbCrLf)

        ' I-3 - Calcul section acier haut semelle
        bo = "I-3 - Calcul section acier haut semelle"
        Affichage2(bo)
        selTextSelectionne.TypeText(vbCrLf)


        'on arrondit toutes les grandeurs
        'AS1 en cm2/ml
        sectionAh = Format(assah * 10000.0#, "#0.00")
        sectionBh = Format(assbh * 10000.0#, "#0.00")

        'AS1 (nombre,section en m2 puis mm2) suivant a et b en cm2
        AsAh = CSng(nbarAh * phiAh ^ 2.0# * Math.PI / 4.0#)
        AsBh = CSng(nbarBh * phiBh ^ 2.0# * Math.PI / 4.0#)
        sectionPrevueAh = Format(AsAh * 10000, "###.00")
        sectionPrevueBh = Format(AsBh * 10000, "###.00")

        'nombre de barres
        phiAhmm = Format(phiAh * 1000.0#, "###.00")
        phiBhmm = Format(phiBh * 1000.0#, "###.00")
        sNbarAh = Format(nbarAh, "##")
        sNbarBh = Format(nbarBh, "##")

        ' A zero sigma_beton selects the explanation-only path. bn records whether any of the
        ' first four mx or mty values in row 1 is non-zero, stopping at the first one found, and
        ' chooses between the "no moment" and "moment too small to lift" texts. A non-zero
        ' sigma_beton prints the tension check and the upper steel instead.
        If sigma_beton = 0 Then
            bn = False
            For c = 1 To 4
                If mx(1, c) <> 0.0# Then
                    bn = True
                    Exit For
                End If
                If mty(1, c) <> 0.0# Then
                    bn = True
                    Exit For
                End If
            Next
            If bn = False Then
                bv = "Sans objet ."
                Affichage(bv)
                bv = "Aucun moment agissant. Pas de soulèvement de la semelle ."
                Affichage(bv)
            Else
                bv = "Le moment agissant n'est pas suffisant pour soulever la semelle"
                Affichage(bv)
                bv = "La contrainte sur la fibre tendue de la section de béton rendue"
                Affichage(bv)
                bv = "homogène de la semelle de fondation reste comprimé. l'excentricité"
                Affichage(bv)
                bv = " (e=N/M) est incluse dans le noyau central."
                Affichage(bv)
            End If
        Else
            ' Be = 0.6 + 0.06 × fc, so fc = 25 gives 2.10, which is printed as the limit next to
            ' sigma_beton.
            Be = 0.6 + 0.06 * fc
            sigsp = Format(sigma_beton, "#0.00")
            limiteBe = Format(Be, "##.00")

            bv = "Vous n'avez pas souhaité de ferraillage en partie haute de la semelle."
            Affichage(bv)
            bv = "Pour information, la contrainte de traction sur le béton tendu (section rendue"
            Affichage(bv)
            bv = "homogène) est égale à " & sigsp & " MPa pour une valeur limite de " & limiteBe & " MPa."
            Affichage(bv)
            ' Only geom 1 and 2 print upper steel lines; for geom 3 only the stress sentences
            ' appear.
            Select Case geom
                Case 1
                    bv = " Section Acier supérieur suivant A : As = " & sectionAh & " cm2 ---> prévu " & sNbarAh & " HA " & phiAhmm & "  soit ( " & sectionPrevueAh & " cm2)"
                    Affichage(bv)
                    bv = "Section Acier supérieur suivant B : As = " & sectionBh & " cm2 ---> prévu " & sNbarBh & " HA " & phiBhmm & "  soit ( " & sectionPrevueBh & " cm2)"
                    Affichage(bv)
                Case 2
                    bv = " Section Acier supérieur suivant A : As = " & sectionAh & " cm2 ---> prévu " & sNbarAh & " HA " & phiAhmm & "  soit ( " & sectionPrevueAh & " cm2)"
                    Affichage(bv)
                    bv = "Section Acier supérieur suivant B : As = " & sectionBh & " cm2 ---> prévu " & sNbarBh & " HA " & phiBhmm & "  soit ( " & sectionPrevueBh & " cm2)"
                    Affichage(bv)

            End Select

        End If

        selTextSelectionne.TypeText(vbCrLf)

        ' I-4 - Calcul section acier attentes du poteau
        bo = "I-4 - Calcul section acier attentes du poteau"
        Affichage2(bo)
        selTextSelectionne.TypeText(vbCrLf)

        'preparation des variables loc,loconly
        longueurA = Format(lc, "##0.00")
        longueurB = Format(lc1 * 100.0#, "##0")
        sNbha = Format(nbha, "#0")

        Select Case geom
            Case 1

                ' Ha times 1000 is printed with no decimals. moment = 1 selects the hooked-return
                ' text that includes longueurB; any other value prints the straight embedment text
                ' without it.
                phiV = Format(Ha * 1000, "#0")
                If moment = 1.0# Then
                    bv = "Les aciers longitudinaux d'attente du poteau sont prolongés "
                    Affichage(bv)
                    bv = "dans la semelle et sont retournés en partie basse de la "
                    Affichage(bv)
                    bv = "fondation par retour d'equerre d'une longueur de 35 fois "
                    Affichage(bv)
                    bv = "le diamètre . Cf DTU 13.12"
                    Affichage(bv)
                    bv = "Soit " & sNbha & " HA " & phiV & " x " & longueurA & " m : retour de " & longueurB & " cm"
                    Affichage(bv)
                Else
                    bv = "Les aciers longitudinaux d'attente du poteau sont prolongés "
                    Affichage(bv)
                    bv = "dans la semelle d'une longueur de 20 fois le diamètre ."
                    Affichage(bv)
                    bv = "Cf DTU 13.12"
                    Affichage(bv)
                    bv = "Soit " & sNbha & " HA " & phiV & " x " & longueurA & " m "
                    Affichage(bv)
                End If

            Case 2
                ' With Attente false, only the "no starter bars" line is printed. Otherwise
                ' espvoile times 100 uses the pattern "###", so 0.20 prints as 20 and zero prints
                ' as an empty string. Rang = 1 prints one row, and any other value prints two.
                If Not Attente Then
                    bv = "Pas d'aciers en attente dans la semelle filante "
                    Affichage(bv)
                Else
                    phiV = Format(HAvoile * 1000, "#0")
                    espV = Format(espvoile * 100, "###")
                    bv = "Les aciers longitudinaux d'attente du voile sont prolongés dans la semelle filante "
                    Affichage(bv)
                    If moment = 1.0# Then   'retour d'équerre avec recouvrement
                        bv = "et sont retournés en partie basse de la fondation par retour d'equerre d'une longueur de 35 fois "
                        Affichage(bv)
                        bv = "le diamètre . Cf DTU 13.12 soit :"
                        Affichage(bv)
                        If Rang = 1 Then
                            bv = " HA " & phiV & " x " & longueurA & " m " & " sur 1 rang avec retour de " & longueurB & " cm " & " esp=" & espV & " cm"
                            Affichage(bv)

                        Else
                            bv = " HA " & phiV & " x " & longueurA & " m " & " sur 2 rangs avec retour de " & longueurB & " cm " & " esp=" & espV & " cm"
                            Affichage(bv)
                        End If

                    Else        'recouvrement vertical

                        bv = "d'une longueur de 20 fois le diamètre . Cf DTU 13.12  Soit :"
                        Affichage(bv)
                        If Rang = 1 Then
                            bv = " HA " & phiV & " x " & longueurA & " m " & " sur 1 rang " & "  esp=" & espV & " cm"
                            Affichage(bv)
                        Else
                            bv = " HA " & phiV & " x " & longueurA & " m " & " sur 2 rangs " & "  esp=" & espV & " cm"
                            Affichage(bv)
                        End If

                    End If
                End If

            Case 3
                ' Voile 1 or 2 prints starter bars as for the strip but without the hook text.
                ' Voile 3 or 4 prints the masonry line, and other values print nothing.
                Select Case Voile
                    Case 1, 2
                        If Not Attente Then
                            bv = "Pas d'aciers en attente dans la semelle filante "
                            Affichage(bv)
                        Else
                            phiV = Format(HAvoile * 1000, "#0")
                            espV = Format(espvoile * 100, "###")
                            bv = "Aciers en attente dans la semelle filante pour la reprise du voile béton"
                            Affichage(bv)
                            bv = "Soit :"
                            Affichage(bv)
                            If Rang = 1 Then
                                bv = " HA " & phiV & " x " & longueurA & " m " & " sur 1 rang " & " esp=" & espV & " cm"
                                Affichage(bv)
                            Else
                                bv = " HA " & phiV & " x " & longueurA & " m " & " sur 2 rangs" & " esp=" & espV & " cm"
                                Affichage(bv)
                            End If
                        End If

                    Case 3, 4
                        ' voile en maçonnerie
                        bo = "Sans objet. Voile en maçonnerie"
                        Affichage(bo)
                End Select
        End Select

        selTextSelectionne.TypeText(vbCrLf)

        ' I-5 - Vérification du béton
        bo = "I-5 - Vérification du béton"
        Affichage2(bo)
        selTextSelectionne.TypeText(vbCrLf)

        ' Punching shear is printed for geom 1 and 2. The Vu shear line is added only when calcc
        ' is not 1 in both directions, the same split used for the steel text.
        sNtaumax = Format(ntaumax, "#0")
        sTaumax = Format(taumax, "#0.00")
        sTaul = Format(taul, "#0.00")
        sTaull = Format(taull, "#0.00")

        Select Case geom
            Case 1
                If calcc(1) = 1.0# And calcc(2) = 1.0# Then '(premiere situation)
                    bv = "Tau poinconnement = " & sTaumax & " < " & sTaul & " MPa ( combinaison n°" & sNtaumax & " ELU )"
                    Affichage(bv)

                Else
                    Vuvar = Format(Vu, "#0.00")
                    vulimvar = Format(vulim, "#0.00")
                    bv = "Tau poinconnement = " & sTaumax & " < " & sTaul & " MPa ( combinaison n°" & sNtaumax & " ELU )"
                    Affichage(bv)
                    bv = "Tau cisaillement = " & Vuvar & " < " & vulimvar & " MPa"
                    Affichage(bv)
                End If

            Case 2
                If calcc(1) = 1.0# And calcc(2) = 1.0# Then '(premiere situation)
                    bv = "Tau poinconnement = " & sTaumax & " < " & sTaul & " MPa ( combinaison n°" & sNtaumax & " ELU )"
                    Affichage(bv)
                Else
                    Vuvar = Format(Vu, "#0.00")
                    vulimvar = Format(vulim, "#0.00")
                    bv = "Tau poinçonnement = " & sTaumax & " < " & sTaul & " MPa ( combinaison n°" & sNtaumax & " ELU )"
                    Affichage(bv)
                    bv = "Tau cisaillement = " & Vuvar & " < " & vulimvar & " MPa"
                    Affichage(bv)
                End If

            Case 3
                bo = "Sans objet"
                Affichage(bo)

        End Select
        selTextSelectionne.TypeText(vbCrLf)

        ' II - Etat Limite Ultime de Stabilité de Forme :
        bo = "II - Etat Limite Ultime de Stabilité de Forme :"
        ' Sections II and III print fixed text, with no computed value.
        selTextSelectionne.TypeText(bo)
        selTextSelectionne.TypeParagraph()
        ThisDocument.Paragraphs.Item(ThisDocument.Paragraphs.Count - 1).Range.Underline = 1
        ThisDocument.Paragraphs.Item(ThisDocument.Paragraphs.Count - 1).Range.Font.Size = 11

        selTextSelectionne.TypeText(vbCrLf)
        bo = "Sans objet . Pas d'excentricité additionnelle prise en compte."
        Affichage(bo)
        selTextSelectionne.TypeText(vbCrLf)

        ' III - Etat Limite d'Equilibre Statique :
        bo = "III - Etat Limite d'Equilibre Statique :"
        selTextSelectionne.TypeText(bo)
        selTextSelectionne.TypeParagraph()
        ThisDocument.Paragraphs.Item(ThisDocument.Paragraphs.Count - 1).Range.Underline = 1
        ThisDocument.Paragraphs.Item(ThisDocument.Paragraphs.Count - 1).Range.Font.Size = 11

        selTextSelectionne.TypeText(vbCrLf)

        'III-1 -Condition de non-glissement
        bo = "III-1 - Condition de non-glissement"
        Affichage2(bo)
        selTextSelectionne.TypeText(vbCrLf)
        bo = "H/V < 0.5 ----> condition toujours vérifiée"
        Affichage(bo)
        selTextSelectionne.TypeText(vbCrLf)
        ' III-2 - Condition de stabilité
        bo = "III-2 - Condition de stabilité"
        Affichage2(bo)
        selTextSelectionne.TypeText(vbCrLf)
        bo = "Sans objet"
        Affichage(bo)
        selTextSelectionne.TypeText(vbCrLf)

        'IV - Etat Limite de Service vis à vis de la durabilité
        bo = "IV - Etat Limite de Service vis à vis de la durabilité :"
        selTextSelectionne.TypeText(bo)
        selTextSelectionne.TypeParagraph()
        ThisDocument.Paragraphs.Item(ThisDocument.Paragraphs.Count - 1).Range.Underline = 1
        ThisDocument.Paragraphs.Item(ThisDocument.Paragraphs.Count - 1).Range.Font.Size = 11
        selTextSelectionne.TypeText(vbCrLf)

        'variables
        sectionA = Format(assa * 10000.0#, "##0.00")
        sectionB = Format(assb * 10000.0#, "##0.00")


        ' fis selects the cracking case. 1 prints a single line. 2 and 3 divide assa and assb by
        ' 1.1 or 1.5 to show the theoretical area, then print the provided areas for the steel
        ' type. Other values print nothing.
        Select Case fis
            Case 1
                bv = "Fissuration non préjudiciable . Pas de majoration de la section d'acier ."
                Affichage(bv)
            Case 2
                ' Dividing assa by 1.1 recovers the steel area before the 10% increase. For example,
                ' assa = 5.50 cm2 gives 5.00, printed as "5.00 x 1.10 = 5.50".
                AS1 = assa / 1.1
                as1h = assb / 1.1
                theoriqueA = Format(AS1 * 10000.0#, "##0.00")
                theoriqueB = Format(as1h * 10000.0#, "##0.00")
                Select Case Type_acier
                    Case 1          'acier TS
                        Select Case nbLit
                            Case 1
                                ' Provided areas here are totals in cm2, except along A for strips
                                ' (geom 2), which stay per metre. Any other geom multiplies the sp
                                ' value by b, and spb is always multiplied by a.
                                If geom = 2 Then
                                    as2 = sp(NLit_TS(1))                              'ne marche qu'avec des acier en TS !!!!!!!!!!!!!
                                Else
                                    as2 = sp(NLit_TS(1)) * b
                                End If
                                sectionPrevueA = Format(as2, "#0.00")
                                as2v = spb(NLit_TS(1)) * a
                                ' Extra bars along B are added in m2. The cm2 total is divided by
                                ' 10000, the bar area is added, and the sum is multiplied back.
                                ' For example, 1.92 cm2 plus 4 bars of 0.010 gives 0.000192 +
                                ' 0.000314 = 0.000506, printed as 5.06.
                                If nbarB <> 0 Then
                                    as2v = (as2v / 10000.0#) + nbarB * phib ^ 2 * Math.PI / 4.0#
                                    as2v = as2v * 10000
                                End If
                                sectionPrevueB = Format(as2v, "#0.00")
                                bo = "Fissuration préjudiciable . Majoration des sections d'acier de 10% ."
                                Affichage(bo)
                                bo = "Aciers suivant coté A :"
                                Affichage(bo)
                                bv = "acier théorique = " & theoriqueA & " x 1.10 = " & sectionA & " < acier prévu = " & sectionPrevueA
                                Affichage(bv)
                                bo = "Aciers suivant coté B :"
                                Affichage(bo)
                                bv = "acier théorique = " & theoriqueB & " x 1.10 = " & sectionB & " < acier prévu = " & sectionPrevueB
                                Affichage(bv)

                            ' Two layers are summed in steps. as2 first holds layer 2, then layer
                            ' 3 is added with the same geom rule for A, and B adds both spb values
                            ' times a. Extra bars along B are not added in this case.
                            Case 2        ' cas avec 2 couches de treillis soudés
                                If geom = 2 Then
                                    as2 = sp(NLit_TS(2))                              'ne marche qu'avec des acier en TS !!!!!!!!!!!!!
                                Else
                                    as2 = sp(NLit_TS(2)) * b
                                End If
                                as2v = spb(NLit_TS(2)) * a
                                If geom = 2 Then
                                    as2 = sp(NLit_TS(3)) + as2
                                Else
                                    as2 = sp(NLit_TS(3)) * b + as2
                                End If
                                as2v = spb(NLit_TS(3)) * a + as2v
                                sectionPrevueA = Format(as2, "#0.00")
                                sectionPrevueB = Format(as2v, "#0.00")
                                bo = "Fissuration préjudiciable . Majoration des sections d'acier de 10% ."
                                Affichage(bo)
                                bo = "Aciers suivant coté A :"
                                Affichage(bo)
                                bv = "acier théorique = " & theoriqueA & " x 1.10 = " & sectionA & " < acier prévu = " & sectionPrevueA
                                Affichage(bv)
                                bo = "Aciers suivant coté B :"
                                Affichage(bo)
                                bv = "acier théorique = " & theoriqueB & " x 1.10 = " & sectionB & " < acier prévu = " & sectionPrevueB
                                Affichage(bv)
                        End Select

                    Case 2
                        ' Bar areas are recomputed in m2 from counts and diameters and converted
                        ' to cm2 when formatted, as in section I-2.
                        as2 = nbarA * phiA ^ 2.0# * Math.PI / 4.0#
                        as2v = nbarB * phib ^ 2.0# * Math.PI / 4.0#
                        sectionPrevueA = Format(as2 * 10000.0#, "##0.00")
                        sectionPrevueB = Format(as2v * 10000.0#, "##0.00")
                        bo = "Fissuration préjudiciable . Majoration des sections d'acier de 10% ."
                        Affichage(bo)
                        bo = "Aciers suivant coté A :"
                        Affichage(bo)
                        bv = "acier théorique = " & theoriqueA & " x 1.10 = " & sectionA & " < acier prévu = " & sectionPrevueA
                        Affichage(bv)
                        bo = "Aciers suivant coté B :"
                        Affichage(bo)
                        bv = "acier théorique = " & theoriqueB & " x 1.10 = " & sectionB & " < acier prévu = " & sectionPrevueB
                        Affichage(bv)
                End Select

            Case 3        ' trés préjudiciable
                ' The same recovery with 1.5: assa = 7.50 cm2 gives 5.00, printed as "5.00 x 1.50
                ' = 7.50".
                as1b = assa / 1.5
                as1bh = assb / 1.5
                theoriqueA = Format(as1b * 10000.0#, "##0.00")
                theoriqueB = Format(as1bh * 10000.0#, "##0.00")
                Select Case Type_acier
                    Case 1            'acier TS
                        Select Case nbLit
                            Case 1
                                If geom = 2 Then
                                    as2 = sp(NLit_TS(1))                              'ne marche qu'avec des acier en TS !!!!!!!!!!!!!
                                Else
                                    as2 = sp(NLit_TS(1)) * b
                                End If
                                sectionPrevueA = Format(as2, "#0.00")
                                as2v = spb(NLit_TS(1)) * a
                                If nbarB <> 0 Then
                                    as2v = (as2v / 10000.0#) + nbarB * phib ^ 2 * Math.PI / 4.0#
                                    as2v = as2v * 10000
                                End If
                                sectionPrevueB = Format(as2v, "#0.00")
                                bo = "Fissuration trés préjudiciable . Majoration des sections d'acier de 50% ."
                                Affichage(bo)
                                bo = "Aciers suivant coté A :"
                                Affichage(bo)
                                bv = "acier théorique = " & theoriqueA & " x 1.50 = " & sectionA & " < acier prévu = " & sectionPrevueA
                                Affichage(bv)
                                bo = "Aciers suivant coté B :"
                                Affichage(bo)
                                bv = "acier théorique = " & theoriqueB & " x 1.50 = " & sectionB & " < acier prévu = " & sectionPrevueB
                                Affichage(bv)

                            ' Here both layers are added before multiplying by b, which gives the
                            ' same result as adding each layer times b.
                            Case 2 ' cas avec 2 couches de treillis soudés
                                If geom = 2 Then
                                    as2 = sp(NLit_TS(2)) + sp(NLit_TS(3))                             'ne marche qu'avec des acier TS !!!!!!!!!!!!!
                                Else
                                    as2 = (sp(NLit_TS(2)) + sp(NLit_TS(3))) * b
                                End If
                                as2v = (spb(NLit_TS(2)) + spb(NLit_TS(3))) * a
                                sectionPrevueA = Format(as2, "#0.00")
                                sectionPrevueB = Format(as2v, "#0.00")
                                bo = "Fissuration trés préjudiciable . Majoration des sections d'acier de 50% ."
                                Affichage(bo)
                                bo = "Aciers suivant coté A :"
                                Affichage(bo)
                                bv = "acier théorique = " & theoriqueA & " x 1.50 = " & sectionA & " < acier prévu = " & sectionPrevueA
                                Affichage(bv)
                                bo = "Aciers suivant coté B :"
                                Affichage(bo)
                                bv = "acier théorique = " & theoriqueB & " x 1.50 = " & sectionB & " < acier prévu = " & sectionPrevueB
                                Affichage(bv)
                        End Select
                    Case 2
                        as2 = nbarA * phiA ^ 2.0# * Math.PI / 4.0#
                        as2v = nbarB * phib ^ 2.0# * Math.PI / 4.0#
                        sectionPrevueA = Format(as2 * 10000.0#, "##0.00")
                        sectionPrevueB = Format(as2v * 10000.0#, "##0.00")
                        bo = "Fissuration trés préjudiciable . Majoration des sections d'acier de 50% ."
                        Affichage(bo)
                        bo = "Aciers suivant coté A :"
                        Affichage(bo)
                        bv = "acier théorique = " & theoriqueA & " x 1.50 = " & sectionA & " < acier prévu = " & sectionPrevueA
                        Affichage(bv)
                        bo = "Aciers suivant coté B :"
                        Affichage(bo)
                        bv = "acier théorique = " & theoriqueB & " x 1.50 = " & sectionB & " < acier prévu = " & sectionPrevueB
                        Affichage(bv)
                End Select
        End Select
        selTextSelectionne.TypeText(vbCrLf)

        'V - Etat Limite de Service vis à vis des déformations
        bo = "V - Etat Limite de Service vis à vis des déformations :"
        selTextSelectionne.TypeText(bo)
        selTextSelectionne.TypeParagraph()
        ThisDocument.Paragraphs.Item(ThisDocument.Paragraphs.Count - 1).Range.Underline = 1
        ThisDocument.Paragraphs.Item(ThisDocument.Paragraphs.Count - 1).Range.Font.Size = 11
        selTextSelectionne.TypeText(vbCrLf)

        ' The settlements are in m and are shown in mm with no decimals. For example, Sc = 0.0123
        ' gives "12".
        If Not Tass Then
            bv = "Aucun calcul de tassement effectué."
            Affichage(bv)
        Else        'tassement approximatif
            tassementDeviatorique = Format(Sd * 1000.0#, "##0")
            tassementConsolidation = Format(Sc * 1000.0#, "##0")
            tassementTotal = Format(St * 1000.0#, "##0")
            bv = "L'évaluation des tassements est réalisé à partir des essais pressiométriques suivant les prescriptions du DTU 13.12."
            Affichage(bv)
            bv = "Le tassement de consolidation est égal à " & tassementConsolidation & " mm."
            Affichage(bv)
            bv = "Le tassement déviatorique est égal à " & tassementDeviatorique & " mm."
            Affichage(bv)
            bv = "Le tassement total est égal à " & tassementTotal & " mm."
            Affichage(bv)
        End If

        ' Apply a border to the paragraph.
        ThisDocument.Paragraphs.Item(ThisDocument.Paragraphs.Count - 1).Borders.Item(Word.WdBorderType.wdBorderBottom).Visible = True
        ThisDocument.Paragraphs.Item(ThisDocument.Paragraphs.Count - 1).Borders.Item(Word.WdBorderType.wdBorderBottom).Color = Word.WdColor.wdColorBlue
        ' Word Doesn't accept the adding of borders if not specified a border size.
        ThisDocument.Paragraphs.Item(ThisDocument.Paragraphs.Count - 1).Borders.Item(Word.WdBorderType.wdBorderBottom).LineWidth = Word.WdLineWidth.wdLineWidth225pt

    End Sub

    ''' <summary>
    ''' Writes one body line: it types the text, closes the paragraph, then sets 9 pt on paragraph
    ''' Count - 1. That is the line just typed, because TypeParagraph left the selection in a new
    ''' empty last paragraph.
    ''' </summary>
    Private Sub Affichage(ByVal texte As String)
        selTextSelectionne.TypeText(texte)
        selTextSelectionne.TypeParagraph()
        ThisDocument.Paragraphs.Item(ThisDocument.Paragraphs.Count - 1).Range.Font.Size = 9
    End Sub
    ''' <summary>
    ''' Same pattern as Affichage, but the finished paragraph is set to 10 pt bold.
    ''' </summary>
    Private Sub Affichage1(ByVal texte As String)
        selTextSelectionne.TypeText(texte)
        selTextSelectionne.TypeParagraph()
        ThisDocument.Paragraphs.Item(ThisDocument.Paragraphs.Count - 1).Range.Font.Size = 10
        ThisDocument.Paragraphs.Item(ThisDocument.Paragraphs.Count - 1).Range.Bold = True
    End Sub
    ''' <summary>
    ''' Sub-heading variant: the finished paragraph gets 9 pt and an underline, both applied through
    ''' one lookup of that paragraph.
    ''' </summary>
    Private Sub Affichage2(ByVal texte As String)
        selTextSelectionne.TypeText(texte)
        selTextSelectionne.TypeParagraph()
        With ThisDocument.Paragraphs.Item(ThisDocument.Paragraphs.Count - 1)
            .Range.Font.Size = 9
            .Range.Underline = 1
        End With
    End Sub

End Module
