Module Lecture
    Private title As String = "SEMELLE BA : module de lecture"
    Private Style As MsgBoxStyle = MsgBoxStyle.Critical
    '-------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '-------------------------------------------------------- Module d'ouverture---------------------------------
    '----------------------------------------Objectif : objet'fichier ouvert par l'utilisateur---------------------------------------------------------------------------------
    '-------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Sub Lecture_fichier(ByRef Donnee_OK As Boolean)
        Dim section, n_ligne, i As Integer
        Dim ligne As String
        Dim fichier As System.IO.StreamReader
        Dim Erreur As Exception
        section = 0 ' selon les séries de données
        Try
            Donnee_OK = True
            i = 1 ' compteur du nombre de ligne du fichier
            n_ligne = 1

            fichier = System.IO.File.OpenText(General.l_strFileName)
            'Récupération du titre du fichier
            ligne = fichier.ReadLine
            ' The first line is always taken as the header and is never parsed as data.
            If ligne <> "" Then
                ' On appelle la procèdure permetant de vérifier l'entête du fichier
                Call titre(ligne)
            End If
            '--------------------- I°/ Recherche de la série de données, puis LECTURE-------------------------
            Do While ligne <> ""
                ' Reading stops at the first blank line or at end of file, because ReadLine then
                ' returns Nothing and VB compares that equal to "". An empty first line therefore
                ' reads nothing and leaves Donnee_OK True.
                i += 1
                ligne = fichier.ReadLine

                If ligne <> "" Then
                    ' section is 0 between sections, so the line must be a section name or a
                    ' comment. Values 1 to 4 select Hypothese, Geometrie, Charges and Sol. Sections
                    ' may come in any order, and a repeated section overwrites the earlier values.
                    Select Case section
                        Case 0
                            Call Donnees(ligne, section, Donnee_OK)
                            ' An unknown section name ends reading here, and Finally still closes
                            ' the file.
                            If Donnee_OK = False Then
                                Exit Sub
                            End If
                        Case 1
                            ' Each reader takes the row counter n_ligne and the section number,
                            ' and moves to the next row. After its last row it sets the row back
                            ' to 1 and the section to 0, so the next non-blank line must name a
                            ' section.
                            Call Hypo(ligne, n_ligne, section)
                        Case 2
                            Call Geometrie(ligne, n_ligne, section)
                        Case 3
                            Call Charges(ligne, n_ligne, section)
                        Case 4
                            Call Sol_tassement(ligne, n_ligne, section)
                    End Select
                End If
            Loop
            Exit Sub
        Catch Erreur
            ' Conversion and index errors from the section readers arrive here as well, and
            ' Donnee_OK is set to False.
            MsgBox("Erreur de lecture du fichier" & vbCrLf & "Exception: " & Erreur.Message, Style, title)
            Donnee_OK = False
        Finally
            If fichier IsNot Nothing Then
                fichier.Close()
            End If
        End Try
    End Sub
    '-------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '------------------------------------------Module : Entête du fichier------------------------------------------------------------------------------------------------
    '-----------------------------------------Objectif : Vérifier si l'entête est correcte--------------------------------------------------------------------------------
    '-------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub titre(ByVal ligne As String)
        Dim po As Integer
        Dim ti As String
        ligne = LCase(ligne) 'Mets le paramètre en minuscule
        ligne = Trim(ligne)
        ' This is only a warning, and reading continues after it. The line was lowercased first,
        ' so any capitalisation of "semelle" matches, anywhere in the line.
        po = InStr(ligne, "semelle", CompareMethod.Binary)
        If po = 0 Then
            ti = "Il manque l'entête Semelle dans votre fichier."
            MsgBox(ti, Style, title)
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '-------------------------------------Module : Vérifier les données-----------------------------------------------------------------------------------------------
    '----------------------------------------- Objectif : savoir laquelle est à lire------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Donnees(ByVal ligne As String, ByRef section As Integer, ByRef Donnee_OK As Boolean)
        Dim mot, longueur, position As Integer
        Dim espaces(15) As Integer
        Dim l, reste As String
        Dim tab(10) As String

        ligne = LCase(ligne) 'Mets le paramètre en minuscule
        ligne = Trim(ligne)
        tab(1) = Left(ligne, 1)
        'On vérifie si c'est un commentaire
        If tab(1) = "'" Then
        Else
            position = InStr(1, ligne, "'", CompareMethod.Binary)
            If position <> 0 Then
                ligne = Left(ligne, position - 1)
                ligne = Trim(ligne)
            End If


            longueur = Len(ligne)
            mot = 0
            espaces(1) = 1
            tab(1) = ligne
            ' Splits on spaces. Each pass cuts the first word off tab(mot) and puts the trimmed
            ' rest in the next slot, so runs of spaces count as one separator. "sol  ok x" gives
            ' "sol", "ok", "x". tab(10) holds at most ten words; an eleventh raises an index error
            ' that Lecture_fichier catches.
            Do
                mot += 1
                position = InStr(1, tab(mot), " ", CompareMethod.Binary)
                espaces(mot) = position
                'Récupération du mot affecté de son espace
                reste = tab(mot)
                If position <> 0 Then
                    tab(mot) = Left(reste, position - 1)
                    tab(mot + 1) = Right(reste, longueur - position)
                    'Suppression de l'éventule espace de fin de mot
                    tab(mot + 1) = Trim(tab(mot + 1))
                    longueur = Len(tab(mot + 1))
                End If
            Loop Until espaces(mot) = 0

            ' Only the first three letters of the lowercased first word count. So "Hypothese",
            ' "hypothèses" and "HYP" all select section 1, and both "geo" and "géo" select section
            ' 2.
            l = Left(tab(1), 3)
            'Attribution du num série
            Select Case l
                Case "hyp"
                    section = 1
                Case "geo"
                    section = 2
                Case "géo"
                    section = 2
                Case "cha"
                    section = 3
                Case "sol"
                    section = 4
                Case Else
                    Donnee_OK = False

            End Select
        End If

    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '-------------------------------------Module Hypothèse------------------------------------------------------------------------------------------------------------------
    '------------------------------------------------Objectif : lire les données hypothèses--------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Hypo(ByVal ligne As String, ByRef n_ligne As Integer, ByRef section As Integer)
        Dim mot As Integer
        Dim espaces(11), longueur, position As Integer
        Dim tab(11) As String
        Dim reste As String
        ' On retire les espace à droites et gauches de la chaine de caractère
        ligne = Trim(ligne)
        tab(1) = Left(ligne, 1)
        longueur = Len(ligne)
        mot = 0
        espaces(1) = 1
        tab(1) = ligne
        ' Same space splitting as in Donnees. tab(11) allows eleven words, and the steel row needs
        ' ten.
        Do
            mot += 1
            position = InStr(1, tab(mot), " ", CompareMethod.Binary)
            espaces(mot) = position
            reste = tab(mot)
            If position <> 0 Then
                tab(mot) = Left(reste, position - 1)
                tab(mot + 1) = Right(reste, longueur - position)
                'Suppression de l'éventule espace de fin de mot
                tab(mot + 1) = Trim(tab(mot + 1))
                longueur = Len(tab(mot + 1))
            End If
        Loop Until espaces(mot) = 0

        '------------------------ Lecture des données--------------------------------------------
        Select Case n_ligne
            Case 1

                General.fc = CInt(tab(1))
                If Not IsNumeric(tab(2)) Then
                    Call Verification_point(tab(2))
                End If
                General.gamaB = CDbl(tab(2))
                General.fis = CInt(tab(3))
                If Not IsNumeric(tab(4)) Then
                    Call Verification_point(tab(4))
                End If
                General.dsb = CDbl(tab(4))
            Case 2 ' Hypothèses sur l'acier
                General.Type_acier = CInt(tab(1))
                If Not IsNumeric(tab(2)) Then
                    Call Verification_point(tab(2))
                End If
                General.fe = CInt(tab(2))
                If Not IsNumeric(tab(3)) Then
                    Call Verification_point(tab(3))
                End If
                General.gamaS = CDbl(tab(3))
                If Not IsNumeric(tab(4)) Then
                    Call Verification_point(tab(4))
                End If
                General.espmin = CDbl(tab(4))
                If Not IsNumeric(tab(5)) Then
                    Call Verification_point(tab(5))
                End If
                General.espMax = CDbl(tab(5))
                If Not IsNumeric(tab(6)) Then
                    Call Verification_point(tab(6))
                End If
                General.enr = CDbl(tab(6))
                General.ancrage = CInt(tab(7))
                General.angle1 = CInt(tab(8))
                General.angle2 = CInt(tab(9))
                General.angle3 = CInt(tab(10))
            Case 3 ' Lecture des  sollicitations à l'ELU et l'ELS
                If Not IsNumeric(tab(1)) Then
                    Call Verification_point(tab(1))
                End If
                General.q = CDbl(tab(1))
                If Not IsNumeric(tab(2)) Then
                    Call Verification_point(tab(2))
                End If
                General.hf = CDbl(tab(2))
                If Not IsNumeric(tab(3)) Then
                    Call Verification_point(tab(3))
                End If
                General.dss = CDbl(tab(3))
                If Not IsNumeric(tab(4)) Then
                    Call Verification_point(tab(4))
                End If
                General.ELU = CDbl(tab(4))
                If Not IsNumeric(tab(5)) Then
                    Call Verification_point(tab(5))
                End If
                General.ELS = CDbl(tab(5))
            Case 4
                If Not IsNumeric(tab(1)) Then
                    Call Verification_point(tab(1))
                End If
                General.tol1 = CDbl(tab(1))

                General.DTU = CBool(tab(2))
                General.CCTG = CBool(tab(3))
        End Select
        n_ligne += 1
        ' After the fourth row, the row resets to 1 and the section to 0.
        If n_ligne = 5 Then
            n_ligne = 1
            section = 0
        End If
    End Sub
    '-------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '----------------------------------------Géometrie de la semelle--------------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Geometrie(ByVal ligne As String, ByRef n_ligne As Integer, ByRef section As Integer)
        Dim longueur, mot As Integer
        Dim espaces(15), position As Integer
        Dim tab(10) As String
        Dim reste As String
        'On retire les espaces à droites et gauches
        ligne = Trim(ligne)
        tab(1) = Left(ligne, 1)
        longueur = Len(ligne)
        mot = 0
        espaces(1) = 1
        tab(1) = ligne
        'On compte le nombre de mots dans la chaine de caractère
        Do
            mot += 1
            position = InStr(1, tab(mot), " ", CompareMethod.Binary)
            espaces(mot) = position
            reste = tab(mot)
            If position <> 0 Then
                tab(mot) = Left(reste, position - 1)
                tab(mot + 1) = Right(reste, longueur - position)
                'Suppression de l'éventule espace de fin de mot
                tab(mot + 1) = Trim(tab(mot + 1))
                longueur = Len(tab(mot + 1))
            End If
        Loop Until espaces(mot) = 0
        ' The rows of names part their fields with tabs; tab(1) is then the first field.
        If InStr(ligne, vbTab) <> 0 Then tab = Split(vbTab & ligne, vbTab)
        '--------------------------------------- Lecture des données---------------------------------
        Select Case n_ligne
            Case 1
                General.nomaffaire = tab(1)
                General.ingenieur = tab(2)
            Case 2
                General.choix = CInt(tab(1))
                If Not IsNumeric(tab(2)) Then
                    Call Verification_point(tab(2))
                End If
                General.aL = CDbl(tab(2))
                If Not IsNumeric(tab(3)) Then
                    Call Verification_point(tab(3))
                End If
                General.bL = CDbl(tab(3))
                If Not IsNumeric(tab(4)) Then
                    Call Verification_point(tab(4))
                End If
                General.hL = CDbl(tab(4))
            Case 3
                General.geom = CInt(tab(1))
                General.nom = tab(2)
                General.nsem = CInt(tab(3))
            Case 4
                If Not IsNumeric(tab(1)) Then
                    Call Verification_point(tab(1))
                End If
                General.pa = CDbl(tab(1))
                If Not IsNumeric(tab(2)) Then
                    Call Verification_point(tab(2))
                End If
                General.pb = CDbl(tab(2))
                General.nbag = CInt(tab(3))
                General.nbap = CInt(tab(4))
                If Not IsNumeric(tab(5)) Then
                    Call Verification_point(tab(5))
                End If
                General.Ha = CDbl(tab(5))
            Case 5
                General.Voile = CInt(tab(1))
                If Not IsNumeric(tab(2)) Then
                    Call Verification_point(tab(2))
                End If
                General.Lvoile = CDbl(tab(2))
                If Not IsNumeric(tab(3)) Then
                    Call Verification_point(tab(3))
                End If
                General.HAvoile = CDbl(tab(3))
                If Not IsNumeric(tab(4)) Then
                    Call Verification_point(tab(4))
                End If
                General.espvoile = CDbl(tab(4))
                General.Position_chainage = CInt(tab(5))
                General.Attente = CBool(tab(6))
                General.Rang = CInt(tab(7))

            Case 6
                General.crochet_TS = CBool(tab(1))
                General.nbLit = CInt(tab(2))
            Case 7
                General.Ferraillage_haut = CBool(tab(1))
        End Select
        n_ligne += 1
        ' Seven rows make up the Geometrie section.
        If n_ligne = 8 Then
            n_ligne = 1
            section = 0
        End If

    End Sub
    '-------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '-----------------Lecture de la charge appliquée sur la semelle----------------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Charges(ByVal ligne As String, ByRef n_ligne As Integer, ByRef section As Integer)
        Dim longueur, position As Integer
        Dim espaces(10), etat, combinaison, mot As Integer
        Dim reste As String
        Dim tab(10) As String
        ligne = Trim(ligne)
        tab(1) = Left(ligne, 1)
        longueur = Len(ligne)
        mot = 0
        espaces(1) = 1
        tab(1) = ligne
        ' Same space splitting as in Donnees, with at most ten words.
        Do
            mot += 1
            position = InStr(1, tab(mot), " ", CompareMethod.Binary)
            espaces(mot) = position
            reste = tab(mot)
            If position <> 0 Then
                tab(mot) = Left(reste, position - 1)
                tab(mot + 1) = Right(reste, longueur - position)
                'Suppression de l'éventule espace de fin de mot
                tab(mot + 1) = Trim(tab(mot + 1))
                longueur = Len(tab(mot + 1))
            End If
        Loop Until espaces(mot) = 0
        'On distingue les cas Appui gauche et Appui droit
        If n_ligne > 4 Then
            etat = 2
        Else : etat = 1
        End If
        If n_ligne > 4 Then
            combinaison = n_ligne - 4
        Else : combinaison = n_ligne
        End If
        If Not IsNumeric(tab(1)) Then
            Call Verification_point(tab(1))
        End If
        General.p(etat, combinaison) = CDbl(tab(1))
        If Not IsNumeric(tab(2)) Then
            Call Verification_point(tab(2))
        End If
        General.mx(etat, combinaison) = CDbl(tab(2))
        If Not IsNumeric(tab(3)) Then
            Call Verification_point(tab(3))
        End If
        General.mty(etat, combinaison) = CDbl(tab(3))
        If Not IsNumeric(tab(4)) Then
            Call Verification_point(tab(4))
        End If
        General.Hx(etat, combinaison) = CDbl(tab(4))
        If Not IsNumeric(tab(5)) Then
            Call Verification_point(tab(5))
        End If
        General.Hy(etat, combinaison) = CDbl(tab(5))
        If Not IsNumeric(tab(6)) Then
            Call Verification_point(tab(6))
        End If

        n_ligne += 1
        ' Eight rows: combinations 1 to 4 at the ELU, then at the ELS.
        If n_ligne = 9 Then
            n_ligne = 1
            section = 0
        End If
    End Sub 'Charges

    '-------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '------------------------Lecture du sol------------------------------------------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Sol_tassement(ByVal ligne As String, ByRef n_ligne As Integer, ByRef section As Integer)
        Dim longueur, mot, position, couche As Integer
        Dim espaces(15) As Integer
        Dim tab(10) As String
        Dim reste As String

        'On retire les espaces à droites et gauches
        ligne = Trim(ligne)
        tab(1) = Left(ligne, 1)
        longueur = Len(ligne)
        mot = 0
        espaces(1) = 1
        tab(1) = ligne
        'On compte le nombre de mots dans la chaine de caractère
        Do
            mot += 1
            position = InStr(1, tab(mot), " ", CompareMethod.Binary)
            espaces(mot) = position
            reste = tab(mot)
            If position <> 0 Then
                tab(mot) = Left(reste, position - 1)
                tab(mot + 1) = Right(reste, longueur - position)
                'Suppression de l'éventule espace de fin de mot
                tab(mot + 1) = Trim(tab(mot + 1))
                longueur = Len(tab(mot + 1))
            End If
        Loop Until espaces(mot) = 0

        'Lecture des données
        Select Case n_ligne
            Case 1
                General.Tass = CBool(tab(1))
            Case 2
                If Not IsNumeric(tab(1)) Then
                    Call Verification_point(tab(1))
                End If
                General.alpha = CDbl(tab(1))
            Case Else
                ' Rows 3 to 18 fill layers 1 to 16. Row 3 gives EM(1) and row 18 gives EM(16),
                ' matching the sixteen lines written.
                couche = n_ligne - 2
                If Not IsNumeric(tab(1)) Then
                    Call Verification_point(tab(1))
                End If
                General.EM(couche) = CDbl(tab(1))
                If Not IsNumeric(tab(2)) Then
                    Call Verification_point(tab(2))
                End If
                General.z(couche) = CDbl(tab(2))
        End Select

        n_ligne += 1
        ' Eighteen rows: the flag, alpha, then sixteen layers.
        If n_ligne = 19 Then
            n_ligne = 1
            section = 0
        End If

    End Sub
    ''' <summary>
    ''' Called only after IsNumeric rejects the text. It turns the first point into a comma so that
    ''' CDbl, which follows the current culture, can read "12.5" as "12,5". valeur is the caller's own
    ''' array element, so the next conversion sees the change. A second point is left as it is.
    ''' </summary>
    Private Sub Verification_point(ByRef valeur As String)
        'Permet de vérifier si la valeur est numerique ou pas
        Dim position As Integer
        position = InStr(1, valeur, ".", CompareMethod.Binary)
        If position <> 0 Then
            Mid(valeur, position) = ","
        End If
    End Sub

    '-------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '-------------------------------------------Module d'écriture---------------------------------------------------------------------------------------------------------------
    '------------------------------------Objectif : ecrire l'ensemble des données dans le fichier------------------------------------------------------------------------------
    Public Sub Ecriture_Fichier()

        '-----------------------------------Déclaration des variables------------------------------------------------------------------------------------------------------
        Dim lig, colonne, couche As Integer

        Dim fichier As System.IO.StreamWriter

        Try
            ' CreateText replaces any existing file with the same name.
            fichier = System.IO.File.CreateText(General.l_strFileName)

                'On écrit l'entete du fichier
                fichier.WriteLine("Semelle béton armé")

                'Ecriture des hypothèses
                fichier.WriteLine("Hypothese")
                ' CStr formats with the current culture, so decimals come out with the local
                ' separator. The reader takes that directly, and takes points through
                ' Verification_point.
                fichier.WriteLine(CStr(General.fc) & " " & CStr(General.gamaB) & " " & CStr(General.fis) & " " & CStr(General.dsb))

                'Ecriture de l'acier
                fichier.WriteLine(CStr(General.Type_acier) & " " & CStr(General.fe) & " " & CStr(General.gamaS) & " " _
                & CStr(General.espmin) & " " & CStr(General.espMax) & " " & CStr(General.enr) & " " & CStr(General.ancrage) _
                & " " & CStr(General.angle1) & " " & CStr(General.angle2) & " " & CStr(General.angle3))
                fichier.WriteLine(CStr(General.q) & " " & CStr(General.hf) & " " _
                & CStr(General.dss) & " " & CStr(General.ELU) & " " & CStr(General.ELS))
                fichier.WriteLine(CStr(General.tol1) & " " & CStr(General.DTU) & " " & CStr(General.CCTG))

                'Ecriture de la géometrie
                fichier.WriteLine("Geometrie")
                ' Names may hold spaces or be empty, so a tab parts the fields of this row and of
                ' the row of nom two lines below, and the reader splits those rows on it.
                fichier.WriteLine(General.nomaffaire & vbTab & General.ingenieur)
                fichier.WriteLine(CStr(General.choix) & " " & CStr(General.aL) & " " & CStr(General.bL) & " " & CStr(General.hL))
                fichier.WriteLine(CStr(General.geom) & vbTab & General.nom & vbTab & CStr(General.nsem))
                fichier.WriteLine(CStr(General.pa) & " " & CStr(General.pb) & " " & CStr(General.nbag) & " " & CStr(General.nbap) & " " & CStr(General.Ha))
                fichier.WriteLine(CStr(General.Voile) & " " & CStr(General.Lvoile) & " " & CStr(General.HAvoile) & " " _
                & CStr(General.espvoile) & " " & CStr(General.Position_chainage) & " " & CStr(General.Attente) & " " & CStr(General.Rang))
                fichier.WriteLine(CStr(General.crochet_TS) & " " & CStr(General.nbLit))
                ' Written alone on the line, because the reader's seventh Geometrie row holds only
                ' this flag.
                fichier.WriteLine(General.Ferraillage_haut)

                'Ecriture de la charge 
                fichier.WriteLine("Charges")
                ' Combinations 1 to 4 at the ELU, then at the ELS, give eight lines, written in the
                ' order Charges reads them.
                lig = 1
                Do
                    colonne = 1
                    Do
                        fichier.WriteLine(CStr(General.p(lig, colonne)) & " " & CStr(General.mx(lig, colonne)) _
                        & " " & CStr(General.mty(lig, colonne)) & " " & CStr(General.Hx(lig, colonne)) & " " _
                        & CStr(General.Hy(lig, colonne)))
                        colonne += 1
                    Loop Until colonne = 5
                    lig += 1
                Loop Until lig = 3
                'Ecriture du sol
                fichier.WriteLine("Sol")
                ' Tass and alpha each take a line of their own, matching rows 1 and 2 of
                ' Sol_tassement.
                fichier.WriteLine(General.Tass)
                fichier.WriteLine(General.alpha)
                ' Sixteen layer lines, indices 1 to 16, the count Sol_tassement expects before it
                ' closes the section.
                couche = 1
                Do
                fichier.WriteLine(CStr(General.EM(couche)) & " " & CStr(General.z(couche)))
                    couche += 1
                Loop Until couche = 17

            fichier.Flush()


        Catch e As Exception
            MsgBox("File could not be opened or written to." & vbCrLf & "Please verify that the filename is correct, and that you have read permissions for the desired directory." & vbCrLf & vbCrLf & "Exception: " & e.Message)
        Finally
            If fichier IsNot Nothing Then
                fichier.Close()
            End If
        End Try
    End Sub
End Module
