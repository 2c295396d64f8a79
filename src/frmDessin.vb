' Draws a scaled cross-section of a reinforced footing, with its bars and labels, on the form each
' time it paints, taking every dimension and option from the shared General module. The Paint
' handler first calls Reduction_dim_geometrique to turn the General dimensions into pixel lengths,
' all multiplied by one scale factor. It then draws the concrete outline, upward bars, mesh or bar
' cross-sections, hooks, leader lines, dimension lines and text, choosing each block by
' General.geom, Rang, Type_acier, nbLit, lc1, iretA and iretB. Along the way it writes espmin and
' some formatted strings back into General. A PrintDocument serves print preview and printing, and
' its page handler hands the page Graphics to Imp_Dessin, which only sets millimetre units.
Option Explicit On
Public Class frmDessin

    ''' <summary>
    ''' Runs the designer-generated InitializeComponent so the form's controls exist before it is
    ''' shown; no drawing state is prepared here, because Paint recomputes everything from General
    ''' on every call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()

    End Sub

#Region "Interface graphique"

    ''' <summary>
    ''' One PrintDocument is shared by the preview and print menus; declaring it WithEvents lets the
    ''' Handles clause on pdoc_PrintPage receive its PrintPage events.
    ''' </summary>
    Private WithEvents pdoc As New System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Shows a preview of pdoc. Building the preview raises PrintPage, so any exception while
    ''' previewing is reported with one fixed message under the form caption, and the dialog is
    ''' disposed in both outcomes because the Catch does not rethrow.
    ''' </summary>
    Private Sub mnuConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim maperçu As New PrintPreviewDialog()
        Try
            maperçu.Document = pdoc
            maperçu.ShowDialog()
        Catch ex As Exception
            MessageBox.Show("Pas d'imprimante connectée !", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        maperçu.Dispose()
    End Sub

    ''' <summary>
    ''' Prints only when the user confirms the print dialog with OK; Print runs synchronously,
    ''' raising PrintPage for each page, and the document and dialog are disposed after it returns.
    ''' </summary>
    Private Sub mnuImprimer_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dlg_impression As New PrintDialog()
        dlg_impression.Document = pdoc
        If dlg_impression.ShowDialog() = DialogResult.OK Then
            AddHandler pdoc.PrintPage, AddressOf pdoc_PrintPage
            pdoc.Print()
            pdoc.Dispose()
            dlg_impression.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' HasMorePages keeps its default of False, so printing stops after this one page; the drawing
    ''' is delegated to Imp_Dessin with the page's Graphics.
    ''' </summary>
    Private Sub pdoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdoc.PrintPage
        Dim curr_page As Graphics = e.Graphics
        Imp_Dessin(curr_page)
    End Sub

    ''' <summary>
    ''' Builds a pen, brush and bold font and switches the page unit to millimetres, so any
    ''' coordinates given to ge after this call count as millimetres, not printer units.
    ''' </summary>
    Private Sub Imp_Dessin(ByVal ge As System.Drawing.Graphics)
        Dim pena As System.Drawing.Pen = New System.Drawing.Pen(Drawing.Color.Black, 0.1)
        Dim Pinceau As New System.Drawing.SolidBrush(Color.Black)
        Dim police As Font = New Font("Times New Roman", 12, FontStyle.Bold)
        ge.PageUnit = GraphicsUnit.Millimeter

    End Sub

#End Region

    ''' <summary>
    ''' Redraws the whole section from General on every paint, so a change in General shows only
    ''' after the form repaints. Layout is relative to the form's outer Width and Height. Screen y
    ''' grows downward, so the base sits at grh and everything above it is at grh minus a length.
    ''' Only geom 1, 2 or 3 draws anything.
    ''' </summary>
    Private Sub Frmdessin_Paint(ByVal sender As System.Object, ByVal pe As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim grr, grc, grh, green1, gree1, grnr, grnrh, grnrb, grc1, grrc, grc_grb, gri_rb As Double
        Dim gr_elb, gr_phia, grvol, Gr_haut_id, gs, gr_l, hh As Double
        Dim Gr_h, xa, xb, zangea, zangeb, gr_diama, gr_diamb As String
        Dim grresa, gr_la, gr_lb, gr_lca, grlc2, gr_lc1, gr_lc2 As String
        Dim gr_hvoi, gr_hvoib, gr_voa, gr_vob1, gr_xa, gr_xa1, gr_xb, gr_dim_o As String
        Dim sg, sE, sL, sj, sK, sv As String
        Dim i, y As Integer

        Dim Gea As System.Drawing.Graphics = pe.Graphics
        Dim pena As System.Drawing.Pen = New System.Drawing.Pen(System.Drawing.Color.Black, 1)
        Dim Pini As New System.Drawing.SolidBrush(Color.Black)
        Dim police As Font = New Font("Times New Roman", 24)
        Dim tx As SizeF
        ' Labels for the welded-mesh types, indexed by the values in General.NLit_TS; this array
        ' runs parallel to Gespa, so both must keep the same order and the same eleven entries.
        Dim Gcha_e As String() = {"ST 10", "ST 20", "ST 25", "ST 30", "ST 35", "ST 45", "ST 50", "ST 60", _
              "ST 25C", "ST 40C", "ST 65C"}
        Dim indespmin As Integer
        ' Spacing for each mesh type, at the same index as Gcha_e; the width inside the cover is
        ' divided by it to get the number of mesh bars drawn.
        Dim Gespa As Integer() = {200, 300, 300, 300, 300, 300, 300, 200, 150, 100, 100}
        Select Case General.geom
            Case 1, 2, 3

                'Largeur et de la hauteur de la zone trace dessin
                gr_l = Me.Width
                hh = Me.Height

                'Définition de l'origine des sections 
                grc = gr_l / 2
                ' grc is the horizontal centre of the drawing and grh the y of the section's base,
                ' two thirds down the form: a form 900 pixels high gives grh = 600.
                grh = 2 * hh / 3

                'Largeur et hauteur des maxi du dessin 
                green1 = 6
                ' The scale factor is 6, halved to 3 when General.a exceeds 3 so a wide section
                ' still fits. With 6, each General value becomes value * 1000 / 20 * 6, that is
                ' value * 300 pixels, so a = 1.2 gives a width of 360.
                If General.a > 3 Then green1 = 3
                ' Fills every pixel length by reference, in parameter order: width gr_elb,
                ' upper-part width gr_phia, height grvol, cover gree1, bar lengths above and below
                ' grnrh and grnrb, leg lengths grc1 and grnr, hook radius grc_grb and second-layer
                ' width gri_rb.
                Reduction_dim_geometrique(green1, gr_elb, gr_phia, grvol, gree1, grnrh, grnrb, grc1, grc_grb, grnr, gri_rb)
                ' With no iretA there is no hook, so the radius is zeroed; every later x that adds
                ' grc_grb then starts right at the cover, and the hook drawing further down is
                ' skipped by the same test.
                If General.iretA = 0 Then grc_grb = 0

                'longueur des barres  
                Gr_haut_id = (gr_elb - gr_phia) / 2

                'longueur des attentes  
                grr = grc - gr_elb / 2
                ' grr is the left edge of the section, chosen so that the width gr_elb is centred
                ' on grc; Fix drops the fraction toward zero. Gr_haut_id, set just above, is the
                ' inset of the upper part from that edge so it is centred too: width 360 and upper
                ' part 120 give 120.
                grr = Fix(grr)

                ' The outline uses a 2-pixel pen. The top edge at grh - grvol is left open over
                ' the gr_phia-wide upper part, whose two sides rise a fixed 100 pixels.
                pena = New System.Drawing.Pen(System.Drawing.Color.Black, 2)

                'Semelle
                'ligne dessus
                Gea.DrawLine(pena, CSng(grr), CSng(grh), CSng(grr + gr_elb), CSng(grh))
                'ligne gauche
                Gea.DrawLine(pena, CSng(grr), CSng(grh), CSng(grr), CSng(grh - grvol))
                'ligne droite
                Gea.DrawLine(pena, CSng(grr + gr_elb), CSng(grh), CSng(grr + gr_elb), CSng(grh - grvol))
                'ligne dessous
                Gea.DrawLine(pena, CSng(grr), CSng(grh - grvol), CSng(grr + Gr_haut_id), CSng(grh - grvol))
                ' Right half of the top edge, running from the right corner back to where the
                ' upper part's right side starts, so the gap between the two halves stays open.
                Gea.DrawLine(pena, CSng(grr + gr_elb), CSng(grh - grvol), CSng(grr + Gr_haut_id + gr_phia), CSng(grh - grvol))
                'ligne haut droite
                Gea.DrawLine(pena, CSng(grr + Gr_haut_id), CSng(grh - grvol), CSng(grr + Gr_haut_id), CSng(grh - (grvol + 100)))
                'ligne haut gauche
                Gea.DrawLine(pena, CSng(grr + (Gr_haut_id + gr_phia)), CSng(grh - grvol), CSng(grr + (Gr_haut_id + gr_phia)), CSng(grh - (grvol + 100)))

                'attentes
                pena = New System.Drawing.Pen(System.Drawing.Color.Black, 1)

                ' Upward bars, chosen by General.Rang. Straight bars run from grnrh above the top
                ' face to grnrb below it.
                Select Case General.Rang

                    ' A single bar is drawn in the middle of the upper part.
                    Case 1
                        'type d'attentes
                        Gea.DrawLine(pena, CSng(grr + Gr_haut_id + gr_phia / 2), CSng(grh - grvol - grnrh), CSng(grr + Gr_haut_id + gr_phia / 2), CSng(grh - grvol + grnrb))

                    Case 2

                        ' With lc1 non-zero, the two face bars, inset by the cover gree1, go down
                        ' to just above the bottom bars and turn inward by grc1. The left one
                        ' stops 6 pixels above the cover line and the right one 9 pixels, so the
                        ' two inward legs do not overlap.
                        If General.lc1 <> 0 Then

                            'attentes droites
                            Gea.DrawLine(pena, CSng(grr + Gr_haut_id + gree1), CSng(grh - (gree1 + 6)), CSng(grr + (Gr_haut_id + gree1)), CSng(grh - (grvol + grnrh)))

                            Gea.DrawLine(pena, CSng(grr + (Gr_haut_id + gr_phia - gree1)), CSng(grh - (gree1 + 9)), CSng(grr + (Gr_haut_id + gr_phia - gree1)), CSng(grh - (grvol + grnrh)))

                            Gea.DrawLine(pena, CSng(grr + (Gr_haut_id + gree1)), CSng(grh - (gree1 + 6)), CSng(grr + (Gr_haut_id + gree1) + grc1), CSng(grh - (gree1 + 6)))

                            Gea.DrawLine(pena, CSng(grr + (Gr_haut_id + gr_phia - gree1)), CSng(grh - (gree1 + 9)), CSng(grr + (Gr_haut_id + gr_phia - gree1) - grc1), CSng(grh - (gree1 + 9)))
                        Else
                            'type d'attentes droites
                            Gea.DrawLine(pena, CSng(grr + Gr_haut_id + gree1), CSng(grh - grvol - grnrh), CSng(grr + (Gr_haut_id + gree1)), CSng(grh - grvol + grnrb))

                            Gea.DrawLine(pena, CSng(grr + (Gr_haut_id + gr_phia - gree1)), CSng(grh - grvol - grnrh), CSng(grr + (Gr_haut_id + gr_phia - gree1)), CSng(grh - grvol + grnrb))
                        End If
                    ' Rang of 3 or more: gec = Rang - 1 gaps split gr_phia into equal steps gs,
                    ' interior bars are drawn at steps 1 to gec - 1, and the two face bars
                    ' complete the count. Rang = 4 gives gs = gr_phia / 3, two interior bars plus
                    ' two face bars. Rang 0 or below also lands here; the loop then draws nothing,
                    ' but the face bars are still drawn.
                    Case Else
                        'type d'attentes 
                        Dim gec As Integer = General.Rang - 1
                        gs = gr_phia / (gec)
                        For i = 1 To gec - 1
                            Gea.DrawLine(pena, CSng(grr + Gr_haut_id + i * gs), CSng(grh - grvol - grnrh), CSng(grr + Gr_haut_id + i * gs), CSng(grh - grvol + grnrb))
                        Next i

                        If General.lc1 <> 0 Then
                            'attentes droites
                            Gea.DrawLine(pena, CSng(grr + Gr_haut_id + gree1), CSng(grh - (gree1 + 6)), CSng(grr + (Gr_haut_id + gree1)), CSng(grh - (grvol + grnrh)))

                            Gea.DrawLine(pena, CSng(grr + (Gr_haut_id + gr_phia - gree1)), CSng(grh - (gree1 + 9)), CSng(grr + (Gr_haut_id + gr_phia - gree1)), CSng(grh - (grvol + grnrh)))

                            Gea.DrawLine(pena, CSng(grr + (Gr_haut_id + gree1)), CSng(grh - (gree1 + 6)), CSng(grr + (Gr_haut_id + gree1) + grc1), CSng(grh - (gree1 + 6)))

                            Gea.DrawLine(pena, CSng(grr + (Gr_haut_id + gr_phia - gree1)), CSng(grh - (gree1 + 9)), CSng(grr + (Gr_haut_id + gr_phia - gree1) - grc1), CSng(grh - (gree1 + 9)))
                        Else
                            'type d'attente droite
                            Gea.DrawLine(pena, CSng(grr + Gr_haut_id + gree1), CSng(grh - grvol - grnrh), CSng(grr + (Gr_haut_id + gree1)), CSng(grh - grvol + grnrb))

                            Gea.DrawLine(pena, CSng(grr + (Gr_haut_id + gr_phia - gree1)), CSng(grh - grvol - grnrh), CSng(grr + (Gr_haut_id + gr_phia - gree1)), CSng(grh - grvol + grnrb))
                        End If
                End Select

                'acier treillis soude 
                Select Case General.Type_acier

                    ' Welded mesh: each bar is a 5-pixel circle. The two corner bars sit 3 pixels
                    ' in from the hook radius, then the interior bars depend on nbLit.
                    Case 1 'treillis soude
                        ' cote gauche
                        Gea.DrawArc(pena, CSng(grr + gree1 + grc_grb + 3), CSng(grh - gree1 - 5), 5, 5, 0, 360)
                        'cote droit
                        Gea.DrawArc(pena, CSng(grr + (gr_elb - gree1 - grc_grb) - 3), CSng(grh - gree1 - 5), 5, 5, 0, 360)

                        'acier haut

                        Select Case General.nbLit

                            Case 1  'une couche de treillis
                                ' General.espmin is overwritten with the spacing of the first
                                ' stored mesh type. The gap count is the inner width divided by
                                ' the spacing, rounded to the nearest integer when assigned to an
                                ' Integer: a = 1.3, enr = 0.05 and spacing 300 give 4 gaps. grrc
                                ' is then the pixel span between the covers divided by 4, and
                                ' after the decrement 3 interior circles are drawn.
                                General.espmin = Gespa(General.NLit_TS(1))
                                indespmin = ((General.a - 2 * General.enr) * 1000) / General.espmin
                                grrc = ((grr + gr_elb - gree1) - (grr + gree1)) / indespmin
                                indespmin = indespmin - 1
                                For i = 1 To indespmin
                                    Gea.DrawArc(pena, CSng(grr + gree1 + grc_grb + i * grrc), CSng(grh - gree1 - 5), 5, 5, 0, 360)
                                Next


                            Case 2 'deux couches de treillis
                                ' Two layers: the first is laid out as in the single-layer case,
                                ' but with the type stored at NLit_TS(2), as one row of circles 5
                                ' pixels above the cover line.
                                y = 2 ' y range ylit enregistré
                                General.espmin = Gespa(General.NLit_TS(y))
                                indespmin = ((General.a - 2 * General.enr) * 1000) / General.espmin
                                grrc = ((grr + gr_elb - gree1) - (grr + gree1)) / indespmin
                                indespmin = indespmin - 1
                                For i = 1 To indespmin
                                    Gea.DrawArc(pena, CSng(grr + gree1 + grc_grb + i * grrc), CSng(grh - gree1 - 5), 5, 5, 0, 360)
                                Next

                                ' The second layer uses the type at NLit_TS(3) and sits 6 pixels
                                ' higher; espmin is left holding this spacing after the block.
                                y = 3 ' y range ylit enregistré
                                General.espmin = Gespa(General.NLit_TS(y))

                                ' When ilA and ilB differ, the second layer covers only the
                                ' centred width gri_rb, with its own line, end circles and ilB *
                                ' 1000 / espmin gaps; otherwise it repeats the first layer's
                                ' full-width layout.
                                If General.ilA <> General.ilB Then
                                    Gea.DrawLine(pena, CSng(grr + gr_elb / 2 - gri_rb / 2), CSng(grh - gree1 - 6), CSng(grr + gr_elb / 2 + gri_rb / 2), CSng(grh - gree1 - 6))
                                    ' cote gauche
                                    Gea.DrawArc(pena, CSng(grr + gr_elb / 2 - gri_rb / 2), CSng(grh - gree1 - 11), 5, 5, 0, 360)
                                    'cote droit
                                    Gea.DrawArc(pena, CSng(grr + gr_elb / 2 + gri_rb / 2), CSng(grh - gree1 - 11), 5, 5, 0, 360)

                                    'treillis bas 
                                    indespmin = General.ilB * 1000 / General.espmin
                                    grrc = gri_rb / indespmin

                                    indespmin = indespmin - 1

                                    For i = 1 To indespmin
                                        Gea.DrawArc(pena, CSng(grr + gr_elb / 2 - gri_rb / 2 + i * grrc), CSng(grh - gree1 - 11), 5, 5, 0, 360)
                                    Next

                                Else
                                    indespmin = ((General.a - 2 * General.enr) * 1000) / General.espmin
                                    grrc = ((grr + gr_elb - gree1) - (grr + gree1)) / indespmin

                                    indespmin = indespmin - 1

                                    For i = 1 To indespmin
                                        Gea.DrawArc(pena, CSng(grr + gree1 + grc_grb + i * grrc), CSng(grh - gree1 - 11), 5, 5, 0, 360)
                                    Next
                                End If
                        End Select

                    Case 2 'barre 

                        'cote gauche
                        Gea.DrawArc(pena, CSng(grr + gree1 + grc_grb + 3), CSng(grh - gree1 - 5), 5, 5, 0, 360)

                        'cote droit
                        Gea.DrawArc(pena, CSng(grr + (gr_elb - gree1 - grc_grb) - 3), CSng(grh - gree1 - 5), 5, 5, 0, 360)

                        'acier haut

                        indespmin = General.nbarB - 1
                        ' nbarB counts the two corner bars too, so the span between the hook radii
                        ' is cut into nbarB - 1 gaps and nbarB - 2 interior circles are drawn:
                        ' nbarB = 6 gives 5 gaps and 4 interior circles. nbarB = 1 makes the
                        ' divisor zero, which Double division turns into an infinite grrc.
                        grrc = ((grr + gr_elb - gree1 - grc_grb) - (grr + gree1 + grc_grb)) / indespmin
                        indespmin = indespmin - 1
                        For i = 1 To indespmin
                            Gea.DrawArc(pena, CSng(grr + gree1 + grc_grb + i * grrc), CSng(grh - gree1 - 5), 5, 5, 0, 360)
                        Next
                End Select

                'cadre à la base de la semelle
                If General.iretA <> 0 Then
                    ' The straight bottom bar stops one radius grc_grb short of each cover, and
                    ' arcs of that radius close the ends. Angles run clockwise. The left arc
                    ' starts at 90 degrees and sweeps 135. Its tail starts at the arc's end and
                    ' runs up and right by 0.707 * grc_grb on each axis, a 45-degree leg about
                    ' grc_grb long. The right end mirrors this with an arc from 315 degrees and a
                    ' tail going up and left.
                    Gea.DrawLine(pena, CSng(grr + gree1 + grc_grb), CSng(grh - gree1), CSng(grr + (gr_elb - gree1 - grc_grb)), CSng(grh - gree1))

                    Gea.DrawArc(pena, CSng(grr + gree1), CSng(grh - gree1 - 2 * grc_grb), CSng(2 * grc_grb), CSng(2 * grc_grb), 90, 135)
                    Gea.DrawLine(pena, CSng(grr + gree1 + grc_grb + grc_grb * Math.Cos(1.5 * Math.PI / 2)), CSng(grh - gree1 - grc_grb - grc_grb * Math.Sin(1.5 * Math.PI / 2)), CSng(grr + gree1 + grc_grb + grc_grb * Math.Cos(1.5 * Math.PI / 2)) + CSng(grc_grb * 0.707), CSng(grh - gree1 - grc_grb - grc_grb * Math.Sin(1.5 * Math.PI / 2)) - CSng(grc_grb * 0.707))

                    Gea.DrawArc(pena, CSng(grr + gr_elb - gree1 - 2 * grc_grb), CSng(grh - gree1 - 2 * grc_grb), CSng(2 * grc_grb), CSng(2 * grc_grb), 315, 135)
                    Gea.DrawLine(pena, CSng(grr + gr_elb - gree1 - grc_grb + grc_grb * Math.Cos(Math.PI / 4)), CSng(grh - gree1 - grc_grb - grc_grb * Math.Sin(1.5 * Math.PI / 2)), CSng(grr + gr_elb - gree1 - grc_grb + grc_grb * Math.Cos(Math.PI / 4)) - CSng(grc_grb * 0.707), CSng(grh - gree1 - grc_grb - grc_grb * Math.Sin(1.5 * Math.PI / 2)) - CSng(grc_grb * 0.707))

                Else
                    ' Without hooks, the bottom bar is a plain line between the two covers.
                    Gea.DrawLine(pena, CSng(grr + gree1), CSng(grh - gree1), CSng(grr + (gr_elb - gree1)), CSng(grh - gree1))
                End If

                'Traits centraux haut 
                Select Case General.Rang

                    ' Leader lines from the upward bars to the label column. Rang 0 draws none.
                    ' Rang 1 draws one from the single bar, 50 pixels above the top face. For more
                    ' bars, the left bar's leader runs at that height, while the right bar's
                    ' leader comes in at 40 pixels and steps up to join it just right of the upper
                    ' part.
                    Case 0
                    Case 1
                        Gea.DrawLine(pena, CSng(grr + Gr_haut_id + gr_phia / 2), CSng(grh - (grvol + 50)), CSng(grr + (gr_elb + 200)), CSng(grh - (grvol + 50)))
                    Case Else
                        Gea.DrawLine(pena, CSng(grr + (Gr_haut_id + gree1)), CSng(grh - (grvol + 50)), CSng(grr + (gr_elb + 200)), CSng(grh - (grvol + 50)))

                        Gea.DrawLine(pena, CSng(grr + (Gr_haut_id + gr_phia - gree1)), CSng(grh - (grvol + 40)), CSng(grr + (Gr_haut_id + gr_phia + 40)), CSng(grh - (grvol + 40)))

                        Gea.DrawLine(pena, CSng(grr + (Gr_haut_id + gr_phia + 40)), CSng(grh - (grvol + 40)), CSng(grr + (Gr_haut_id + gr_phia + 40)), CSng(grh - (grvol + 50)))
                End Select

                'centre des aciers
                Select Case General.Type_acier
                    ' These leaders reuse indespmin and grrc as the drawing block above left them,
                    ' already decremented, so they start near the last interior circles; changing
                    ' that loop moves these leaders. Each one drops to grh + 100 or grh + 50,
                    ' where the matching label is written on the right.
                    Case 1 'treillis soudé
                        Select Case General.nbLit

                            Case 1  'une couche de treillis
                                Gea.DrawLine(pena, CSng(grr + gree1 + grc_grb + (indespmin - 1) * grrc - 10), CSng(grh - gree1), CSng(grr + gree1 + grc_grb + (indespmin - 1) * grrc - 10), CSng(grh + 100))

                                Gea.DrawLine(pena, CSng(grr + gree1 + grc_grb + (indespmin - 1) * grrc - 10), CSng(grh + 100), CSng(grr + (gr_elb + 200)), CSng(grh + 100))

                            Case 2 'deux couches de treillis
                                Gea.DrawLine(pena, CSng(grr + gree1 + grc_grb + (indespmin - 1) * grrc - 10), CSng(grh - gree1), CSng(grr + gree1 + grc_grb + (indespmin - 1) * grrc - 10), CSng(grh + 100))

                                Gea.DrawLine(pena, CSng(grr + gree1 + grc_grb + (indespmin - 1) * grrc - 10), CSng(grh + 100), CSng(grr + (gr_elb + 200)), CSng(grh + 100))

                                Gea.DrawLine(pena, CSng(grr + gree1 + grc_grb + 2 + (indespmin) * grrc), CSng(grh - gree1 - 6), CSng(grr + gree1 + grc_grb + 2 + (indespmin) * grrc), CSng(grh + 50))

                                Gea.DrawLine(pena, CSng(grr + gree1 + grc_grb + 2 + (indespmin) * grrc), CSng(grh + 50), CSng(grr + (gr_elb + 200)), CSng(grh + 50))
                        End Select

                    ' For bars, an extra vertical at the right end of the bottom bar reaches down
                    ' to the grh + 50 leader.
                    Case 2 'barre
                        Gea.DrawLine(pena, CSng(grr + gree1 + grc_grb + (indespmin - 1) * grrc - 10), CSng(grh - gree1), CSng(grr + gree1 + grc_grb + (indespmin - 1) * grrc - 10), CSng(grh + 100))

                        Gea.DrawLine(pena, CSng(grr + gree1 + grc_grb + (indespmin - 1) * grrc - 10), CSng(grh + 100), CSng(grr + (gr_elb + 200)), CSng(grh + 100))

                        Gea.DrawLine(pena, CSng(grr + gree1 + grc_grb + 2 + (indespmin) * grrc), CSng(grh - gree1 - 2), CSng(grr + gree1 + grc_grb + 2 + (indespmin) * grrc), CSng(grh + 50))

                        Gea.DrawLine(pena, CSng(grr + gree1 + grc_grb + (indespmin) * grrc), CSng(grh + 50), CSng(grr + (gr_elb + 200)), CSng(grh + 50))
                        Gea.DrawLine(pena, CSng(grr + (gr_elb - gree1 - grc_grb)), CSng(grh - gree1 - 2), CSng(grr + (gr_elb - gree1 - grc_grb)), CSng(grh + 50))
                End Select

                'Largeur semelle
                Gea.DrawLine(pena, CSng(grr), CSng(grh + 150), CSng(grr + gr_elb), CSng(grh + 150))
                ' 6-pixel end ticks for the width dimension drawn 150 pixels below the base; the
                ' height dimension that follows uses the same tick size, 30 pixels left of the
                ' section.
                Gea.DrawLine(pena, CSng(grr), CSng(grh + 147), CSng(grr), CSng(grh + 153))
                Gea.DrawLine(pena, CSng(grr + gr_elb), CSng(grh + 147), CSng(grr + gr_elb), CSng(grh + 153))

                'Hauteur semelle
                Gea.DrawLine(pena, CSng(grr - 30), CSng(grh), CSng(grr - 30), CSng(grh - grvol))
                Gea.DrawLine(pena, CSng(grr - 27), CSng(grh), CSng(grr - 33), CSng(grh))
                Gea.DrawLine(pena, CSng(grr - 27), CSng(grh - grvol), CSng(grr - 33), CSng(grh - grvol))

                'Longeur attente
                Gea.DrawLine(pena, CSng(grr + Gr_haut_id), CSng(grh - (grvol + grnrh + 20)), CSng(grr + (Gr_haut_id + gr_phia)), CSng(grh - (grvol + grnrh + 20)))
                ' Ticks for the upper part's width, measured 20 pixels above the top of the upward
                ' bars.
                Gea.DrawLine(pena, CSng(grr + Gr_haut_id), CSng(grh - (grvol + grnrh + 23)), CSng(grr + Gr_haut_id), CSng(grh - (grvol + grnrh + 17)))
                Gea.DrawLine(pena, CSng(grr + Gr_haut_id + gr_phia), CSng(grh - (grvol + grnrh + 23)), CSng(grr + (Gr_haut_id + gr_phia)), CSng(grh - (grvol + grnrh + 17)))

                'cote a gauche si necess
                Gea.DrawLine(pena, CSng(grr + Gr_haut_id - 33), CSng(grh - (grvol + grnrh)), CSng(grr + (Gr_haut_id - 27)), CSng(grh - (grvol + grnrh)))
                ' The bar-length dimension, 30 pixels left of the upper part, covers the length
                ' below the top face only for straight bars (lc1 = 0); hooked bars get only the
                ' part above, matching the labels written later.
                If General.lc1 = 0 Then
                    Gea.DrawLine(pena, CSng(grr + Gr_haut_id - 30), CSng(grh - (grvol + grnrh)), CSng(grr + (Gr_haut_id - 30)), CSng(grh - grvol + grnrb))
                    Gea.DrawLine(pena, CSng(grr + Gr_haut_id - 33), CSng(grh - grvol + grnrb), CSng(grr + (Gr_haut_id - 27)), CSng(grh - grvol + grnrb))
                Else
                    Gea.DrawLine(pena, CSng(grr + Gr_haut_id - 30), CSng(grh - (grvol + grnrh)), CSng(grr + (Gr_haut_id - 30)), CSng(grh - grvol))
                End If

                'JUIN 2006
                police = New Font("Times New Roman", 9, FontStyle.Regular)
                ' Texts use a 9-point font, and each Format call follows the current culture's
                ' decimal separator. geom 1 shows a x b and the other kinds show only a, stored
                ' back into General.F_a and F_b; the text is centred under the width dimension by
                ' subtracting half its measured width.
                Select Case General.geom
                    Case 1 'mm longueur et largeur semelle 
                        General.F_a = Format(General.a, "#0.00") : General.F_b = Format(General.b, "#0.00")
                        Gr_h = General.F_a + " x " + General.F_b
                    Case 2, 3 'longueur semelle filante 
                        General.F_a = Format(General.a, "#0.00")
                        Gr_h = General.F_a
                End Select
                tx = Gea.MeasureString(Gr_h, police)
                Gea.DrawString(Gr_h, police, Pini, grr + gr_elb / 2 - tx.Width / 2, grh + 155)

                ' Height is shown times 100 with no decimals, so h = 0.45 gives "45". It is
                ' written just above mid-height, centred 40 pixels left of the section.
                General.F_h = Format(General.h * 100, "##0")
                Gr_h = General.F_h
                tx = Gea.MeasureString(Gr_h, police)
                Gea.DrawString(Gr_h, police, Pini, grr - 40 - tx.Width / 2, grh - grvol / 2 - tx.Height)

                ' Size of the upper part, written above the bars: pa x pb for geom 1, Lvoile alone
                ' for geom 2 and 3.
                Select Case General.geom
                    Case 1 'mm longueur et largeur voile 
                        sE = Format(General.pa, "#0.00") : sL = Format(General.pb, "#0.00")
                        Gr_h = sE + " x " + sL
                    Case 2, 3 'longueur semelle filante 
                        sE = Format(General.Lvoile, "#0.00")
                        Gr_h = sE
                End Select
                tx = Gea.MeasureString(Gr_h, police)

                Gea.DrawString(Gr_h, police, Pini, grr + gr_elb / 2 - tx.Width / 2, grh - grvol - grnrh - 30 - tx.Height)

                ' Bar-length values are written only when lcsup is non-zero; lcinf is added only
                ' for straight bars, the same case in which its dimension line was drawn.
                If General.lcsup <> 0 Then
                    sj = Format(General.lcsup * 100, "##0")

                    Gr_h = sj
                    tx = Gea.MeasureString(Gr_h, police)
                    Gea.DrawString(Gr_h, police, Pini, grr + Gr_haut_id - 40 - tx.Width / 2, grh - grvol - grnrh / 2 - tx.Height)

                    If General.lc1 = 0 Then
                        sK = Format(General.lcinf * 100, "##0")

                        Gr_h = sK
                        tx = Gea.MeasureString(Gr_h, police)
                        Gea.DrawString(Gr_h, police, Pini, grr + Gr_haut_id - 40 - tx.Width / 2, grh - grvol + grnrb / 2 - tx.Height)
                    End If
                End If

                'reglages des fontes pour noms 
                police = New Font("Times New Roman", 12, FontStyle.Bold)
                'N de l'ouvrage
                Select Case General.geom
                    Case 1
                        Gr_h = "Semelle : " + General.nom
                    Case 2, 3
                        Gr_h = "Semelle filante : " + General.nom
                End Select

                ' The title, the count of identical footings and the section caption are stacked
                ' at fixed y values of 15, 40 and 60, each centred over the section by its
                ' measured width.
                tx = Gea.MeasureString(Gr_h, police)
                Gea.DrawString(Gr_h, police, Pini, grr + gr_elb / 2 - tx.Width / 2, 15)

                police = New Font("Times New Roman", 9, FontStyle.Regular)
                'Nombre de semelles 
                sv = Format(General.nsem, "#0")
                Gr_h = "Nombre de semelles identiques : " + sv
                tx = Gea.MeasureString(Gr_h, police)
                Gea.DrawString(Gr_h, police, Pini, grr + gr_elb / 2 - tx.Width / 2, 40)

                Gr_h = "Coupe suivant A"
                tx = Gea.MeasureString(Gr_h, police)
                Gea.DrawString(Gr_h, police, Pini, grr + gr_elb / 2 - tx.Width / 2, 60)

                'ici le type d'armatures 
                Select Case General.Type_acier

                    Case 1 'treillis soude
                        Select Case General.nbLit

                            Case 1  'une couche de treillis 
                                ' Label for the only mesh layer, right-aligned 50 pixels from the
                                ' form's right edge on the grh + 100 leader. The size suffix
                                ' depends on geom: none for 3, ilA for 2, ilA x ilATS otherwise.
                                ' With "##.00", a value below 1 has no leading digit, so 0.5 gives
                                ' ".50".
                                gr_vob1 = Gcha_e(General.NLit_TS(1))
                                If General.geom = 3 Then
                                    gr_dim_o = ""
                                ElseIf General.geom = 2 Then
                                    gr_voa = Format(General.ilA, "##.00")
                                    gr_dim_o = " x " + gr_voa
                                Else
                                    gr_xa = Format(General.ilA, "##.00")
                                    gr_xa1 = Format(General.ilATS, "##.00")
                                    gr_dim_o = "  " + gr_xa + " x " + gr_xa1
                                End If

                                Gr_h = "Treillis soudé  " + gr_vob1 + gr_dim_o
                                tx = Gea.MeasureString(Gr_h, police)
                                Gea.DrawString(Gr_h, police, Pini, Me.Width - 50 - tx.Width, grh + 100 - tx.Height)
                            Case 2 ' deux couches de treillis
                                ' The first layer's label goes on the grh + 100 leader and the
                                ' second, from NLit_TS(3) with ilB, on the grh + 50 leader; geom 3
                                ' takes the same Else branch as geom 1 here.
                                gr_vob1 = Gcha_e(General.NLit_TS(2))
                                If General.geom = 2 Then
                                    gr_voa = Format(General.ilA, "##.00")
                                    gr_dim_o = " x " + gr_voa
                                Else
                                    gr_xa = Format(General.ilA, "##.00")
                                    gr_xa1 = Format(General.ilATS, "##.00")
                                    gr_dim_o = "  " + gr_xa + " x " + gr_xa1
                                End If

                                Gr_h = "Treillis soudé  " + gr_vob1 + gr_dim_o
                                tx = Gea.MeasureString(Gr_h, police)
                                Gea.DrawString(Gr_h, police, Pini, Me.Width - 50 - tx.Width, grh + 100 - tx.Height)

                                gr_vob1 = Gcha_e(General.NLit_TS(3))
                                If General.geom = 2 Then
                                    gr_xb = Format(General.ilB, "##.00")
                                    gr_dim_o = " x " + gr_xb
                                Else
                                    gr_xb = Format(General.ilB, "##.00")
                                    gr_xa1 = Format(General.ilBTS, "##.00")
                                    gr_dim_o = "  " + gr_xb + " x " + gr_xa1
                                End If

                                Gr_h = "Treillis soudé  " + gr_vob1 + gr_dim_o
                                tx = Gea.MeasureString(Gr_h, police)
                                Gea.DrawString(Gr_h, police, Pini, Me.Width - 50 - tx.Width, grh + 50 - tx.Height)

                        End Select
                    Case 2 'barre HA
                        ' The bar label is the count, HA, the diameter times 1000, the length and
                        ' the spacing times 100: nbarA = 8, phiA = 0.012, ilA = 1.15 and espa =
                        ' 0.15 give "8 HA12 x 1.15  e= 15.0", with the culture's decimal
                        ' separator.
                        gr_hvoi = Format(General.nbarA, "#0") : gr_diama = Format(General.phiA * 1000, "#0") : xa = Format(General.ilA, "#0.00") : zangea = Format(General.espa * 100, "#0.0")

                        Gr_h = gr_hvoi + " HA" + gr_diama + " x " + xa + "  e= " + zangea
                        tx = Gea.MeasureString(Gr_h, police)
                        Gea.DrawString(Gr_h, police, Pini, Me.Width - 50 - tx.Width, grh + 100 - tx.Height)
                End Select
                'barre en HA horizontale 
                If General.Type_acier = 2 Then
                    ' The second bar set is labelled on the grh + 50 leader; its length ilB is
                    ' included only for geom 1.
                    gr_hvoib = Format(General.nbarB, "#0") : gr_diamb = Format(General.phib * 1000, "#0") : zangeb = Format(General.espb * 100, "#0.0")
                    Select Case General.geom
                        Case 1
                            xb = Format(General.ilB, "#0.00")
                            Gr_h = gr_hvoib + " HA" + gr_diamb + " x " + xb + "  e= " + zangeb
                        Case 2, 3
                            Gr_h = gr_hvoib + " HA" + gr_diamb + "  e= " + zangeb
                    End Select

                    tx = Gea.MeasureString(Gr_h, police)
                    Gea.DrawString(Gr_h, police, Pini, Me.Width - 50 - tx.Width, grh + 50 - tx.Height)
                End If

                'barre verticale 
                Select Case General.geom

                    Case 1 'une longueur semelle avec 
                        ' Upward-bar label above the section, plus a small sketch near the right
                        ' edge: a vertical half the scaled lc2 length and, when lc1 is non-zero, a
                        ' leg half of grc1 long reaching right to Me.Width - 100, each marked with
                        ' its value times 100.
                        grresa = Format(General.nbha, "#0") : gr_la = Format(General.Ha * 1000, "#0") : gr_lca = Format(General.lc, "#0.00")
                        Gr_h = grresa + " HA" + gr_la + " x " + gr_lca
                        tx = Gea.MeasureString(Gr_h, police)
                        Gea.DrawString(Gr_h, police, Pini, Me.Width - 50 - tx.Width, grh - grvol - 50 - tx.Height)
                        Gea.DrawLine(pena, CSng(Me.Width - 100 - grc1 / 2), CSng(grh - grvol - 75), CSng(Me.Width - 100 - grc1 / 2), CSng(grh - grvol - 75 - grnr / 2))

                        If General.lc1 <> 0 Then Gea.DrawLine(pena, CSng(Me.Width - 100 - grc1 / 2), CSng(grh - grvol - 75), Me.Width - 100, CSng(grh - grvol - 75))

                        grlc2 = Format(General.lc2 * 100, "##0")

                        Gr_h = grlc2
                        tx = Gea.MeasureString(Gr_h, police)

                        Gea.DrawString(Gr_h, police, Pini, Me.Width - 100 - grc1 / 2 + 2, grh - grvol - 75 - grnr / 4 - tx.Height)

                        If General.lc1 <> 0 Then
                            gr_lc1 = Format(General.lc1 * 100, "##0")
                            Gr_h = gr_lc1

                            tx = Gea.MeasureString(Gr_h, police)

                            Gea.DrawString(Gr_h, police, Pini, Me.Width - 100 - grc1 / 4 - tx.Width / 2, grh - grvol - 75 - tx.Height)
                        End If


                    ' geom 2 repeats the same label, without a bar count, and the same sketch, but
                    ' only when Voile is 1 or 2 and Attente is True; Voile 3 or 4, and geom 3,
                    ' draw nothing here.
                    Case 2 'Semelle de Voile
                        Select Case General.Voile
                            Case 1, 2
                                If General.Attente = True Then
                                    grresa = Format(General.HAvoile * 1000, "#0") : gr_la = Format(General.lc, "#0.00") : zangea = Format(General.espvoile * 100, "#0.0")

                                    Gr_h = " HA" + grresa + " x " + gr_la + "  e= " + zangea
                                    tx = Gea.MeasureString(Gr_h, police)
                                    Gea.DrawString(Gr_h, police, Pini, Me.Width - 50 - tx.Width, grh - grvol - 50 - tx.Height)

                                    Gea.DrawLine(pena, CSng(Me.Width - 100 - grc1 / 2), CSng(grh - grvol - 75), CSng(Me.Width - 100 - grc1 / 2), CSng(grh - grvol - 75 - grnr / 2))

                                    If General.lc1 <> 0 Then Gea.DrawLine(pena, CSng(Me.Width - 100 - grc1 / 2), CSng(grh - grvol - 75), Me.Width - 100, CSng(grh - grvol - 75))

                                    grlc2 = Format(General.lc2 * 100, "##0")

                                    Gr_h = grlc2
                                    tx = Gea.MeasureString(Gr_h, police)

                                    Gea.DrawString(Gr_h, police, Pini, Me.Width - 100 - grc1 / 2 + 2, grh - grvol - 75 - grnr / 4 - tx.Height)

                                    If General.lc1 <> 0 Then
                                        gr_lc1 = Format(General.lc1 * 100, "##0")
                                        Gr_h = gr_lc1

                                        tx = Gea.MeasureString(Gr_h, police)

                                        Gea.DrawString(Gr_h, police, Pini, Me.Width - 100 - grc1 / 4 - tx.Width / 2, grh - grvol - 75 - tx.Height)
                                    End If

                                End If

                            Case 3
                            Case 4
                        End Select
                End Select

                'dessin detail barre supérieure
                Select Case General.Type_acier

                    Case 1 'treillis soude
                        'rien

                    Case 2 'barre HA
                        ' Bar-shape detail: two 100-pixel lines between Me.Width - 200 and
                        ' Me.Width - 100, the upper at grh + 20 for the iretB set and the lower at
                        ' grh + 120 for the iretA set, each hooked at both ends when its value is
                        ' non-zero.
                        Gea.DrawLine(pena, Me.Width - 200, CSng(grh + 20), Me.Width - 100, CSng(grh + 20))

                        If General.iretB <> 0 Then
                            ' Fixed-size hook: a 6-pixel arc and a 45-degree tail whose legs are
                            ' 4.242 pixels each, that is 6 * 0.707, shaped like the scaled hooks
                            ' in the section.
                            Gea.DrawArc(pena, Me.Width - 200 - 3, CSng(grh + 14), 6, 6, 90, 135)
                            Gea.DrawLine(pena, CSng(Me.Width - 200 - 3 - 3 * Math.Cos(1.5 * Math.PI / 2)), CSng(grh + 14 + 3 - 3 * Math.Sin(Math.PI / 4)), CSng(Me.Width - 200 - 3 - 3 * Math.Cos(1.5 * Math.PI / 2)) + 4.242F, CSng(grh + 14 + 3 - 3 * Math.Sin(Math.PI / 4)) - 4.242F)

                            Gea.DrawArc(pena, Me.Width - 100 - 3, CSng(grh + 14), 6, 6, 315, 135)
                            Gea.DrawLine(pena, CSng(Me.Width - 100 - 3 + 6 * Math.Cos(Math.PI / 4)), CSng(grh + 14 + 3 - 6 * Math.Sin(1.5 * Math.PI / 2)), CSng(Me.Width - 100 - 3 + 6 * Math.Cos(Math.PI / 4)) - 4.242F, CSng(grh + 14 + 3 - 6 * Math.Sin(1.5 * Math.PI / 2)) - 4.242F)
                        End If
                        Gea.DrawLine(pena, Me.Width - 200, CSng(grh + 120), Me.Width - 100, CSng(grh + 120))

                        If General.iretA <> 0 Then
                            Gea.DrawArc(pena, Me.Width - 200 - 3, CSng(grh + 114), 6, 6, 90, 135)
                            Gea.DrawLine(pena, CSng(Me.Width - 200 - 3 - 3 * Math.Cos(1.5 * Math.PI / 2)), CSng(grh + 114 + 3 - 3 * Math.Sin(Math.PI / 4)), CSng(Me.Width - 200 - 3 - 3 * Math.Cos(1.5 * Math.PI / 2)) + 4.242F, CSng(grh + 114 + 3 - 3 * Math.Sin(Math.PI / 4)) - 4.242F)

                            Gea.DrawArc(pena, Me.Width - 100 - 3, CSng(grh + 114), 6, 6, 315, 135)
                            Gea.DrawLine(pena, CSng(Me.Width - 100 - 3 + 6 * Math.Cos(Math.PI / 4)), CSng(grh + 114 + 3 - 6 * Math.Sin(1.5 * Math.PI / 2)), CSng(Me.Width - 100 - 3 + 6 * Math.Cos(Math.PI / 4)) - 4.242F, CSng(grh + 114 + 3 - 6 * Math.Sin(1.5 * Math.PI / 2)) - 4.242F)
                        End If

                        ' Lengths are shown times 100 with the format "###", which prints nothing
                        ' for zero: la = 1.2 gives "120" and la = 0 an empty label. la goes under
                        ' the lower line; lb for geom 1, or a fixed text otherwise, goes above the
                        ' upper line; the hook values go left of each line.
                        gr_lc2 = Format(General.la * 100, "###")
                        Gr_h = gr_lc2
                        tx = Gea.MeasureString(Gr_h, police)
                        Gea.DrawString(Gr_h, police, Pini, Me.Width - 150 - tx.Width / 2, grh + 120 + 6)

                        If General.geom = 1 Then
                            gr_lb = Format(General.lb * 100, "###")
                            Gr_h = gr_lb
                        Else
                            Gr_h = "acier filant"
                        End If

                        tx = Gea.MeasureString(Gr_h, police)
                        Gea.DrawString(Gr_h, police, Pini, Me.Width - 150 - tx.Width / 2, grh + 14 - tx.Height)

                        If General.iretB <> 0 Then
                            gr_lc1 = Format(General.iretB * 100, "###")
                            Gr_h = gr_lc1

                            tx = Gea.MeasureString(Gr_h, police)
                            Gea.DrawString(Gr_h, police, Pini, Me.Width - 200 - tx.Width, grh + 14 - tx.Height)

                        End If

                        If General.iretA <> 0 Then
                            sg = Format(General.iretA * 100, "###")
                            Gr_h = sg

                            tx = Gea.MeasureString(Gr_h, police)
                            Gea.DrawString(Gr_h, police, Pini, Me.Width - 200 - tx.Width, grh + 120 - tx.Height)

                        End If
                End Select
        End Select


    End Sub

    ''' <summary>
    ''' Turns General dimensions into pixel lengths for the section by multiplying each one by 1000
    ''' / 20 and then by red: with red = 6, 0.45 becomes 135, and with red = 3 it becomes 67.5.
    ''' Every ByRef output is overwritten. The cover adds 0.01 before scaling, so enr = 0.05 with
    ''' red 6 gives 18, and the hook radius is rm times phiA, scaled the same way.
    ''' </summary>
    Private Sub Reduction_dim_geometrique(ByVal red As Double, ByRef aa As Double, ByRef ppa As Double, ByRef hh As Double, ByRef eenr As Double, ByRef llcsup As Double, ByRef llcinf As Double, ByRef llc1 As Double, ByRef rmphia As Double, ByRef llc2 As Double, ByRef ilbb As Double)

        'largeur semelle
        aa = General.a * 1000 / 20
        aa = aa * red

        'hauteur semelle
        hh = General.h * 1000 / 20
        hh = hh * red

        'longueur semelle
        If General.geom = 1 Then ppa = General.pa * 1000 / 20 Else ppa = General.Lvoile * 1000 / 20
        ' ppa was taken from pa for geom 1 and from Lvoile for every other geom before this
        ' scaling.
        ppa = ppa * red

        'longueur lcsup
        llcsup = General.lcsup * 1000 / 20
        llcsup = llcsup * red

        'longueur lcinf
        llcinf = General.lcinf * 1000 / 20
        llcinf = llcinf * red

        'longueur lc2
        llc2 = General.lc2 * 1000 / 20
        llc2 = llc2 * red

        'longueur lc1
        llc1 = General.lc1 * 1000 / 20
        llc1 = llc1 * red

        'largeur enrobé
        eenr = (General.enr + 0.01) * 1000 / 20
        ' Scaled from enr + 0.01, so the cover drawn in the section lies 0.01 further in than enr
        ' alone.
        eenr = eenr * red

        'longueur des barres haut P 50 
        ilbb = General.ilB * 1000 / 20
        ilbb = ilbb * red

        'longueur des barres a supplémentaires 
        rmphia = General.rm * General.phiA * 1000 / 20
        rmphia = rmphia * red

    End Sub


End Class
