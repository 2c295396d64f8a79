' Computes a reinforced-concrete footing's concrete volumes, formwork areas, lean-concrete volume
' and steel lengths and weights per bar diameter from the values held in General, then writes them
' into an Excel workbook. Affichage_Resultats_Excel opens the workbook and computes the two
' concrete volumes. It then passes every result variable ByRef to Calcul_metre, which fills the
' per-diameter tables through Longueur_poids. The results are written as two-decimal text at fixed
' cells of sheet "1". Totals for General.nsem footings go to extra rows, and the workbook is saved
' and left open on screen.
Imports System.IO

Module Resultat_Excel

    Public Sub Affichage_Resultats_Excel()
        Dim Aci As Double, Aci1 As Double
        Dim cofp As Double, cofp1 As Double
        Dim cofs As Double, cofs1 As Double

        Dim oXL As Excel.Application
        '###########################################################################################
        'Ouverture de EXCEL
        '###########################################################################################
        oXL = New Excel.Application
        ' The workbook is looked up in a "debug" folder beside the current working directory, so
        ' the result depends on where the process was started from.
        oXL.Workbooks.Open(Directory.GetParent(Directory.GetCurrentDirectory()).ToString + "\debug\Métré Semelle.xls")

        ' excel rend l'application invisible
        oXL.Visible = False

        'Selection de la feuille dans laquelle on va écire les résultats
        oXL.ActiveWorkbook.Worksheets("1").Select()

        Dim dAci, dAci1, dcofs, dcofs1, pdeb, pep, dnsem As String
        Dim dxl(10) As String
        Dim dxl1(10) As String
        Dim dpHA(10) As String
        Dim dpHA1(10) As String
        Dim dSdens, dutot, dutot1, dvbp, dvbp1, dvols, dvols1, dvolt, dvolt1 As String
        Dim i As Integer
        ' The arrays hold 11 elements but only slots 1 to 10 are used; slot j holds bars whose
        ' diameter equals General.dio(j).
        Dim xl(10) As Double
        Dim pHA(10) As Double
        Dim xl1(10) As Double
        Dim pHA1(10) As Double
        Dim Sdens As Double, utot As Double, utot1 As Double
        Dim vbp As Double, vbp1 As Double
        Dim volp As Double, volp1 As Double
        Dim vols As Double, vols1 As Double
        Dim volt As Double, volt1 As Double
        '#######################################################################

        'Affectations initiales
        '=======================
        Select Case General.geom
            Case 1
                volp = General.pa * General.pb * (General.hf - General.h)
                vols = General.a * General.b * General.h
            Case 2, 3
                volp = General.Lvoile * 1 * (General.hf - General.h)
                vols = General.a * General.b * General.h
        End Select
        ' xl1 and pHA1 are not cleared here; Calcul_metre fills them only when nsem is above 1,
        ' and they are written out only in that case.
        For i = 1 To 10
            xl(i) = 0
            pHA(i) = 0
        Next i
        'appel du s/p de calcul du métré

        Calcul_metre(Aci, vols1, Aci1, cofs1, volp1, cofp1, vbp1, volt1, utot1, vols, cofs, Sdens, volp, cofp, vbp, volt, utot, xl, pHA, xl1, pHA1)

        '=============================================================
        'Affections pour affichage rapide  des résultats
        '=============================================================
        dnsem = Format(General.nsem, "#0")
        ' "#0.00" always keeps one integer digit, so 0.5 is shown as "0.50"; the separator follows
        ' the current culture.
        dvols = Format(vols, "#0.00")
        dAci = Format(Aci, "#0.00")
        dcofs = Format(cofs, "#0.00")
        dSdens = Format(Sdens, "#0.00")
        dvbp = Format(vbp, "#0.00")
        dvolt = Format(volt, "#0.00")
        dvols1 = Format(vols1, "#0.00")
        dAci1 = Format(Aci1, "#0.00")
        dcofs1 = Format(cofs1, "#0.00")
        dvbp1 = Format(vbp1, "#0.00")
        dvolt1 = Format(volt1, "#0.00")
        dutot1 = Format(utot1, "#0.00")
        dutot = Format(utot, "#0.00")
        ''*************ecriture dans la feuille de calcul EXCEL*******************************
        With oXL.ActiveWorkbook.Worksheets("1")
            If General.fouille = 1 Then
                .cells(3, 2).Value = "Semelle avec coffrage latéral"
            Else
                .cells(3, 2).Value = "Semelle sans coffrage latéral (A pleine fouille)"
            End If

            ' "###" prints no digit for zero, so a zero proportion leaves a blank before "cm."
            ' With propDeb = 0.05 the text reads "5 cm."
            pdeb = Format(General.propDeb * 100, "###")
            pep = Format(General.propEp * 100, "###")

            .cells(4, 2).Value = "Béton de propreté: épaisseur prise égale à " & pep & " cm."
            .cells(5, 2).Value = "Le débord du béton de propreté est pris égal à " & pdeb & " cm."
        End With
        ''*********************Récupération de Métré des éléments de géometrie*****************************************************
        With oXL.ActiveWorkbook.Worksheets("1")
            ' Row 11 is one footing, row 12 the total for nsem footings; row 12 is emptied when
            ' nsem is 1, so that no earlier run's totals stay there.
            .cells(7 + 4, 2).Value = dvols
            .cells(7 + 4, 3).Value = dAci
            .cells(7 + 4, 4).Value = dcofs
            .cells(7 + 4, 5).Value = dSdens
            .cells(7 + 4, 6).Value = dvbp
            .cells(7 + 4, 7).Value = dvolt
            If General.nsem > 1 Then
                .cells(8 + 4, 1).Value = "Pour " & dnsem & " semelles"
                .cells(8 + 4, 2).Value = dvols1
                .cells(8 + 4, 3).Value = dAci1
                .cells(8 + 4, 4).Value = dcofs1
                ' Density is weight over volume and does not scale with the footing count, so the
                ' single-footing value is repeated here.
                .cells(8 + 4, 5).Value = dSdens
                .cells(8 + 4, 6).Value = dvbp1
                .cells(8 + 4, 7).Value = dvolt1
            Else
                For i = 1 To 7
                    .cells(8 + 4, i).Value = ""
                Next i
            End If
        End With
        '***************************************************************************************************************************

        For i = 1 To 10

            dxl(i) = Format(xl(i), "#0.00")
            dpHA(i) = Format(pHA(i), "#0.00")
            dxl1(i) = Format(xl1(i), "#0.00")
            dpHA1(i) = Format(pHA1(i), "#0.00")

        Next i
        '*************ecriture dans la feuille de calcul Armature EXCEL*******************************
        With oXL.ActiveWorkbook.Worksheets("1")
            ' Row 16 holds lengths and row 17 weights, with diameter slot j in column j + 2, which
            ' fills columns 3 to 12.
            .cells(16, 3).Value = dxl(1)
            .cells(17, 3).Value = dpHA(1)
            .cells(16, 4).Value = dxl(2)
            .cells(17, 4).Value = dpHA(2)
            .cells(16, 5).Value = dxl(3)
            .cells(17, 5).Value = dpHA(3)
            .cells(16, 6).Value = dxl(4)
            .cells(17, 6).Value = dpHA(4)
            .cells(16, 7).Value = dxl(5)
            .cells(17, 7).Value = dpHA(5)
            .cells(16, 8).Value = dxl(6)
            .cells(17, 8).Value = dpHA(6)
            .cells(16, 9).Value = dxl(7)
            .cells(17, 9).Value = dpHA(7)
            .cells(16, 10).Value = dxl(8)
            .cells(17, 10).Value = dpHA(8)
            .cells(16, 11).Value = dxl(9)
            .cells(17, 11).Value = dpHA(9)
            .cells(16, 12).Value = dxl(10)
            .cells(17, 12).Value = dpHA(10)
            ' utot covers only the four main bar sets; the starter-bar weight is included in Aci
            ' (column 3) but not here.
            .cells(17, 13).Value = dutot
            'Pour NSEMELLES
            If General.nsem > 1 Then
                .cells(18, 1).Value = "Pour " & dnsem & " semelles"
                .cells(18, 3).Value = dxl1(1)
                .cells(19, 3).Value = dpHA1(1)
                .cells(18, 4).Value = dxl1(2)
                .cells(19, 4).Value = dpHA1(2)
                .cells(18, 5).Value = dxl1(3)
                .cells(19, 5).Value = dpHA1(3)
                .cells(18, 6).Value = dxl1(4)
                .cells(19, 6).Value = dpHA1(4)
                .cells(18, 7).Value = dxl1(5)
                .cells(19, 7).Value = dpHA1(5)
                .cells(18, 8).Value = dxl1(6)
                .cells(19, 8).Value = dpHA1(6)
                .cells(18, 9).Value = dxl1(7)
                .cells(19, 9).Value = dpHA1(7)
                .cells(18, 10).Value = dxl1(8)
                .cells(19, 10).Value = dpHA1(8)
                .cells(18, 11).Value = dxl1(9)
                .cells(19, 11).Value = dpHA1(9)
                .cells(18, 12).Value = dxl1(10)
                .cells(19, 12).Value = dpHA1(10)
                'affectation du poids d'acier
                .cells(19, 13).Value = dutot1
            Else
                ' Rows 18 and 19 are emptied for one footing, as row 12 is.
                .cells(18, 1).Value = "" : .cells(19, 13).Value = ""
                For i = 3 To 12
                    .cells(18, i).Value = "" : .cells(19, i).Value = ""
                Next i
            End If
        End With

        ' The opened file is overwritten before Excel is shown, so earlier contents of the written
        ' cells are lost.
        oXL.ActiveWorkbook.Save()
        '######################################################################################################
        'Afficher Excel
        oXL.Visible = True 'excel est visible
        ' Only the reference is released; the Excel instance stays open and visible for the user.
        oXL = Nothing
    End Sub
    Private Sub Calcul_metre(ByRef Aci As Double, ByRef vols1 As Double, ByRef aci1 As Double, ByRef cofs1 As Double, ByRef volp1 As Double, ByRef cofp1 As Double, ByRef vbp1 As Double, ByRef volt1 As Double, ByRef utot1 As Double, ByRef vols As Double, ByRef cofs As Double, ByRef Sdens As Double, ByRef volp As Double, ByRef cofp As Double, ByRef vbp As Double, ByRef volt As Double, ByRef utot As Double, ByRef xl() As Double, ByRef pHA() As Double, ByRef xl1() As Double, ByRef pHA1() As Double)

        ' This call is made before any Longueur_poids call reads General.dio.
        Calcul.ddio()
        ' volt covers the plan enlarged by the lean-concrete overhang on each side, over the full
        ' height plus the lean layer. Example: a = b = 2, propDeb = 0.05, hf = 0.6, propEp = 0.05
        ' gives 2.1 × 2.1 × 0.65 = 2.87.
        volt = (General.a + 2 * General.propDeb) * (General.b + 2 * General.propDeb) * (General.hf + General.propEp)
        cofp = (General.pa + General.pb) * 2 * (General.hf - General.h)
        cofs = (General.a + General.b) * 2 * General.h
        vbp = (General.a + 2 * General.propDeb) * (General.b + 2 * General.propDeb) * General.propEp

        Dim i As Integer
        Dim sco As Double

        ' With fouille = 2 the footing sides get no formwork, matching the "à pleine fouille" text
        ' written by the caller.
        If General.fouille = 2 Then cofs = 0
        ' The starter bars are tallied into the shared tables only to obtain their weight in sco.
        Longueur_poids(General.lc, General.nbha, General.Ha, xl, pHA)
        For i = 1 To 10

            sco = pHA(i) + sco
        Next i

        'poids total de la semelle Poids_acier_semelle
        Aci = sco - General.nbha * (Math.PI * Math.Pow(General.Ha, 2) / 4) * 7850 * (General.lc - General.lcsup / 100)
        ' Because xl and pHA are ByRef, the new arrays replace the caller's. The starter-bar
        ' lengths therefore never reach the sheet, and the main bars start from zeroed slots.
        Erase xl, pHA
        ReDim xl(10)
        ReDim pHA(10)

        utot = 0

        ' The four calls add into the same slots, so two bar sets of equal diameter share one
        ' column; each set uses its own bar length from Calcul.
        Longueur_poids(General.ilA, General.nbarA, General.phiA, xl, pHA)
        Longueur_poids(General.ilAh, General.nbarAh, General.phiAh, xl, pHA)
        Longueur_poids(General.ilB, General.nbarB, General.phib, xl, pHA)
        Longueur_poids(General.ilBh, General.nbarBh, General.phiBh, xl, pHA)

        For i = 1 To 10
            ' poids total des aciers pour une semelle
            utot = pHA(i) + utot
        Next i
        ' Sdens is steel kg per unit of footing volume. Example: Aci = 1.78, utot = 60, vols = 2
        ' gives 30.89.
        Sdens = (Aci + utot) / vols
        ' From here Aci is the total steel weight, starter bars included, and that total is what
        ' the caller displays.
        Aci = Aci + utot
        '============================================================================================
        'Si NSEMELLES>1
        '===============================================================================================
        If General.nsem > 1 Then

            ' Every single-footing quantity is multiplied by nsem; when nsem is 1 the "1" outputs
            ' keep their initial zero.
            vols1 = General.nsem * vols
            aci1 = General.nsem * Aci
            cofs1 = General.nsem * cofs
            volp1 = General.nsem * volp
            cofp1 = General.nsem * cofp
            vbp1 = General.nsem * vbp
            volt1 = General.nsem * volt
            utot1 = General.nsem * utot
            For i = 1 To 10
                'la longueur et le poids des aciers pour nsemelles
                xl1(i) = xl(i) * General.nsem
                pHA1(i) = General.nsem * pHA(i)
            Next i
        End If

    End Sub
    ''' <summary>
    ''' Adds N bars of length l into the slot whose diameter equals p. A diameter found in no
    ''' General.dio entry adds nothing to either table.
    ''' </summary>
    Private Sub Longueur_poids(ByVal l As Double, ByVal N As Double, ByVal p As Double, ByRef xl() As Double, ByRef pHA() As Double)
        'Remplit les tableaux xl et pHA
        Dim j As Integer
        For j = 1 To 10
            ' The test is exact Double equality, so p must carry exactly the same value as the
            ' table entry.
            If p = General.dio(j) Then
                xl(j) = xl(j) + l * N
                ' The weight is recomputed from the cumulative length rather than added, so
                ' repeated calls on one slot stay consistent. Area × 7850 × length gives kg when
                ' the diameter and length are in metres.
                pHA(j) = (General.dio(j) ^ 2) * Math.PI / 4 * 7850 * xl(j) 'Poids Acier en kg
            End If
        Next j
    End Sub
    ''' <summary>
    ''' Reduces a path to the file name without its extension. Example: "C:\x\fic.xls" has its last
    ''' "\" at 5, so Right keeps 7 characters, "fic.xls"; the "." at 4 then gives Left(…, 3) =
    ''' "fic".
    ''' </summary>
    Private Sub Lecture_chaine(ByRef chemin As String)
        Try
            Dim longch As Integer
            Dim longch_inv As Integer
            Dim position As Integer

            chemin = Trim(chemin)
            longch = Len(chemin)
            ' With no "\" InStrRev returns 0 and the whole trimmed string is kept.
            position = InStrRev(chemin, "\")
            longch = longch - position
            chemin = Right(chemin, longch)

            longch_inv = Len(chemin)
            position = InStrRev(chemin, ".")
            longch = longch_inv - position
            ' With no "." the position is 0, so longch becomes −1 and Left throws. The exception
            ' is caught, and chemin keeps the name without its directory.
            longch = longch_inv - longch - 1
            chemin = Left(chemin, longch)
        Catch ex As Exception
        End Try

    End Sub

End Module
