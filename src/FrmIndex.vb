' Main MDI window of a reinforced-concrete footing program: it stops a second running copy, then
' routes menu commands to child data-entry forms, project reset, load and save, the calculation
' run, result outputs and external tools. The project data lives in variables declared outside
' this class (nomaffaire, ingenieur, l_strFileName, msg), which the form sets before calling the
' reset, file and calculation routines that use them. Opening a project calls Mise_a_zero_generale
' before reading. A calculation runs Sbael, and only a successful run enables the results menu.
' The reponse field keeps the user's quit answer for the Closing handler.
Option Explicit On
Imports System.IO
Public Class FrmIndex

    ''' <summary>
    ''' One PrintDocument is handed to both the preview dialog and the print dialog. WithEvents lets
    ''' this form handle its events.
    ''' </summary>
    Private WithEvents pdoc As New Drawing.Printing.PrintDocument
    Dim Affichage As Integer
    ''' <summary>
    ''' Set to True at load and by verification; saving and calculating go ahead only when it is
    ''' True.
    ''' </summary>
    Dim verif As Boolean
    ''' <summary>
    ''' Starts at 0, so the first close of the window always asks the question; afterwards it holds
    ''' the last Yes/No answer (vbYes or vbNo).
    ''' </summary>
    Dim reponse As Integer

    Public Sub New()
        ' GetProcessesByName returns every running process with this executable's name, this one
        ' included. With two copies the array has length 2 and UBound 1, so this copy shows the
        ' message and ends before InitializeComponent builds the form.
        If UBound(Process.GetProcessesByName(Process.GetCurrentProcess().ProcessName)) > 0 Then
            MsgBox("Application deja ouverte !", MsgBoxStyle.Critical)
            End
        End If
        InitializeComponent()
    End Sub

    Private Sub FrmIndex_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' A Yes already stored skips the question. End stops the application at once.
        If reponse = vbYes Then
            e.Cancel = False
            End
        Else
            reponse = MsgBox("Voulez-vous quitter l'application ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Semelle béton armé")
            If reponse = vbYes Then
                e.Cancel = False
                End
            Else
                ' Cancelling the close on a No keeps both the window and the application open.
                e.Cancel = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' The two set-up calls run before the splash is shown modally, so their values are ready
    ''' before the menus can be used. ShowDialog blocks until the splash closes.
    ''' </summary>
    Private Sub FrmIndex_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Execution d'une procédure de mise a zero générale
        Mise_a_zero_generale()
        ' Initialisation  du Nuancier HA par defaut.
        Initialisation()
        Dim frm As New frmSplash
        frm.ShowDialog()
        verif = True

    End Sub
    Private Sub verification()
        verif = True
    End Sub

    Private Sub NouveauProjetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NouveauProjetToolStripMenuItem.Click
        Dim entree, titre, defaut As String
        ' The reset runs before the two names are entered, so the new project keeps them.
        Mise_a_zero_generale()
        'Champs des variables
        entree = "Validez le nom de l'affaire"
        titre = "Semelle béton armé"
        defaut = "Exemple 1"
        'Dimensionnement de la semelle superficielle
        nomaffaire = InputBox(entree, titre, defaut)
        entree = "Indiquez le nom du projeteur"
        defaut = "Bael 99"
        ingenieur = InputBox(entree, titre, defaut)
    End Sub

    Private Sub OuvrirUnProjetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OuvrirUnProjetToolStripMenuItem.Click
        Dim temp As Boolean
        'Procedure apellée lors du clic de menu ouvrir un projet
        OpenFileDialog1.Title = "Ouvrir le projet"
        ' The data folder sits beside the parent of the current directory: a current directory of
        ' C:\App\bin gives C:\App\data. It follows the current directory, not the executable's
        ' location.
        OpenFileDialog1.InitialDirectory = Directory.GetParent(Directory.GetCurrentDirectory()).ToString + "\data"
        OpenFileDialog1.Filter = "Fichiers textes (*.txt)|*.txt|Tous les fichiers (*.*)|*.*"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.RestoreDirectory = True
        ' A cancelled dialog or an empty FileName means no file was chosen, so the project in memory
        ' is left untouched; FileName may still hold the file opened before.
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        If OpenFileDialog1.FileName <> "" Then
            ' The reset runs before l_strFileName is set and before the read, so the read starts
            ' from reset values.
            Mise_a_zero_generale()
            l_strFileName = OpenFileDialog1.FileName
            ' Nom is a copy that Lecture_chaine cuts down in place to the bare file name for the
            ' title bar, while l_strFileName keeps the full path. For example D:\proj\data\Ex1.txt
            ' gives the title "Semelle Béton Armé : [ Ex1.txt ]".
            Dim Nom As String = l_strFileName
            Lecture_chaine(Nom)
            Text = "Semelle Béton Armé : [ " & Nom & " ]"
            ' Lecture_fichier reports success through its ByRef argument temp, which starts as
            ' False.
            Lecture_fichier(temp)
            If temp = False Then
                Exit Sub
            End If
        End If
    End Sub

    Private Sub EnregistrerLeProjetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnregistrerLeProjetToolStripMenuItem.Click

        verification()
        If verif = False Then
            Exit Sub
        End If

        ' Si le nom de l'affaire n'est pas vide
        ' alors peut enregistrer le fichier
        If nomaffaire = "" Then
            msg = "Le nom de l'affaire n'a pas été renseigné." & vbCrLf & "Aucune sauvegarde possible."
            MsgBox(msg, MsgBoxStyle.Critical, Text)
            Exit Sub
        Else
            'Enregistrement des données utilisateurs avec les noms en dur ...
            l_strFileName = Directory.GetParent(Directory.GetCurrentDirectory()).ToString + "\data\" & nomaffaire & ".txt"
            Ecriture_Fichier()
            msg = "Fichier enregistré dans le répertoire :" & vbCrLf & Directory.GetParent(Directory.GetCurrentDirectory()).ToString + "\data" & vbCrLf & "sous le nom  " & nomaffaire & ".txt"
            MsgBox(msg, MsgBoxStyle.Information, Text)
        End If

    End Sub

    Private Sub EnregistrerLeProjetSousToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnregistrerLeProjetSousToolStripMenuItem.Click

        verification()
        If verif = False Then
            Exit Sub
        End If
        SaveFileDialog1.Title = "Enregistrer le projet sous ..."
        SaveFileDialog1.InitialDirectory = Directory.GetParent(Directory.GetCurrentDirectory()).ToString + "\data"
        SaveFileDialog1.Filter = "Fichiers textes (*.txt)|*.txt|Tous les fichiers (*.*)|*.*"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        ' A cancelled dialog writes nothing, though FileName may still hold the file chosen before.
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

        If SaveFileDialog1.FileName <> "" Then
            ' Unlike the plain save, the path comes from the dialog, so this save works even when
            ' nomaffaire is empty.
            l_strFileName = SaveFileDialog1.FileName
            Ecriture_Fichier()
        End If
    End Sub

    Private Sub QuitterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitterToolStripMenuItem.Click
        reponse = MsgBox("Voulez-vous quitter l'application ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Semelle béton armé")
        If reponse = vbYes Then
            End
        End If
    End Sub

    Private Sub MnuHypoGeneral_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuHypoGeneral.Click
        ' A new instance is created on each click, so repeated clicks open several copies of the
        ' same child window inside this MDI frame. The same holds for the other child forms opened
        ' from the menus.
        Dim frm As New FrmHypo
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub CaractéristiquesDuBétonToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CaractéristiquesDuBétonToolStripMenuItem.Click
        Dim frm As New frmBeton
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub CaractéristiquesDeLacierToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CaractéristiquesDeLacierToolStripMenuItem.Click
        Dim frm As New frmAcier
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub MnuSol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSol.Click
        Dim frm As New frmSol
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub DispositionsGéométriquesEtSuperstructuresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DispositionsGéométriquesEtSuperstructuresToolStripMenuItem.Click
        Dim frm As New frmGeom
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub SécuritéAuSéismeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SécuritéAuSéismeToolStripMenuItem.Click

    End Sub

    Private Sub PrédimensionnementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrédimensionnementToolStripMenuItem.Click

    End Sub

    Private Sub VérificationAciersImposésToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VérificationAciersImposésToolStripMenuItem.Click

    End Sub

    Private Sub ChargesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChargesToolStripMenuItem.Click
        Dim frm As New frmCharge
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub RésuméDesDispositionsConstructivesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RésuméDesDispositionsConstructivesToolStripMenuItem.Click
        Note_Constructive()
    End Sub

    Private Sub mnuCalcul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalcul.Click

        Dim retour As Integer
        Dim erreur As Exception

        verification()
        If verif = False Then
            Exit Sub
        End If
        '-----------------------------------------------------------
        'Execution de programme
        Try
            'Remise à zéro de toutes les valeurs de calcul
            Mise_a_zero_valeurs_de_calcul()
            'Lancement de la procédure générale de calcul
            Sbael(retour)
            ' Sbael returns its status through retour. A value of 1 ends the handler with no
            ' message and leaves the results menu as it was. Any other value reports completion
            ' and enables the results menu.
            If retour = 1 Then
            Else
                MsgBox("Calcul terminée  !!!", MsgBoxStyle.Information, "Module calcul")
                MnuResultat.Enabled = True
            End If

        Catch erreur

            ' Any exception disables the results menu, so results from an earlier successful run
            ' stay out of reach until a calculation completes again.
            MsgBox("Erreur inattendue  !!!" & vbCrLf & erreur.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Module calcul")
            MnuResultat.Enabled = False

        End Try

    End Sub

    Private Sub NoteDeCalculToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoteDeCalculToolStripMenuItem.Click
        Note_de_calcul()
    End Sub

    Private Sub DessinCoffrageFerraillageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DessinCoffrageFerraillageToolStripMenuItem.Click
        Dim frm As New frmDessin
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub MétréToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MétréToolStripMenuItem.Click
        'Procedure appellée lors d'un clic sur le menu: résultats et Métré
        Affichage_Resultats_Excel()
    End Sub

    Private Sub CalculatriceWindowsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalculatriceWindowsToolStripMenuItem.Click
        Try
            ' The program is named without a path, so the usual search for executables applies. A
            ' failure to start, such as a missing program, is caught and shown in a message.
            Dim si As ProcessStartInfo = New ProcessStartInfo("calc.exe")
            Process.Start(si)
            si.WindowStyle = ProcessWindowStyle.Normal
        Catch err As Exception
            MsgBox("Problème d'accés à la calculatrice" + vbCrLf + vbCrLf + "Exception: " + err.Message, _
            MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Semelle BA")
        End Try
    End Sub

    Private Sub CombinaisonsAciersHAToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombinaisonsAciersHAToolStripMenuItem.Click
        Try
            ' The document argument is a bare file name, so the started program looks for it
            ' relative to the working directory it starts in.
            Dim si As ProcessStartInfo = New ProcessStartInfo("excel.exe")
            si.WindowStyle = ProcessWindowStyle.Normal
            si.Arguments = "BA_combinaisons_de_sections_armatures_HA.xls"
            Process.Start(si)
        Catch err As Exception
            MsgBox("Problème d'accés au logiciel Excel" & vbCrLf & vbCrLf & "Exception: " & err.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Semelle BA")
        End Try
    End Sub

    Private Sub NomenclatureTreillisSoudésToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NomenclatureTreillisSoudésToolStripMenuItem.Click
        Try
            Dim si As ProcessStartInfo = New ProcessStartInfo("winword.exe")
            si.WindowStyle = ProcessWindowStyle.Normal
            ' As with the Excel sheet, the page is named without a folder and depends on the
            ' working directory.
            si.Arguments = "Treillis_de_structure_Adets.htm"
            Process.Start(si)
        Catch err As Exception
            MsgBox("Problème d'accés au logiciel Word" & vbCrLf & vbCrLf & "Exception: " & err.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Semelle BA")
        End Try
    End Sub

    Private Sub CalculetteBAToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalculetteBAToolStripMenuItem.Click
        Try
            ' BArect.exe is named without a path, so it has to be found in the working directory
            ' or on the search path.
            Dim si As ProcessStartInfo = New ProcessStartInfo("BArect.exe")
            Process.Start(si)
            si.WindowStyle = ProcessWindowStyle.Normal
        Catch err As Exception
            MsgBox("Problème d'accés à la calculette BA" & vbCrLf & vbCrLf & "Exception: " & err.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Semelle BA")
        End Try
    End Sub


    Private Sub AideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AideToolStripMenuItem.Click
        Try
            Dim si As ProcessStartInfo = New ProcessStartInfo("wordpad.exe")
            si.WindowStyle = ProcessWindowStyle.Normal
            ' The help file is passed as a bare name, so WordPad opens it only if it can be found
            ' from the working directory.
            si.Arguments = "Aide_Semelle_superficielle.rtf"
            Process.Start(si)
        Catch err As Exception
            MsgBox("Problème au logiciel wordpad.exe" & vbCrLf & vbCrLf & "Exception: " & err.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Semelle BA")
        End Try
    End Sub

    Private Sub AProposDeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AProposDeToolStripMenuItem.Click

        ' Unlike at load, the splash opens here as a non-modal MDI child, so the menus stay usable
        ' while it is shown.
        Dim frm As New frmSplash
        frm.MdiParent = Me
        frm.Show()

    End Sub

    Private Sub ConfigurationDeLimprimanteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigurationDeLimprimanteToolStripMenuItem.Click
        ' voir tuto Microsoft 'Visualbasic and printing dialog boxes'
        Dim previzu As New PrintPreviewDialog
        Try
            ' Any exception raised while the preview is shown, including errors while building
            ' pages, is reported as a missing printer.
            previzu.Document = pdoc
            previzu.ShowDialog()
        Catch ex As Exception
            MessageBox.Show("Pas d'imprimante connectée !", Text, MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ImpressionDuDessinToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpressionDuDessinToolStripMenuItem.Click
        ' voir tuto Microsoft 'Visualbasic and printing dialog boxes'
        Dim pdial As New PrintDialog
        pdial.Document = pdoc
        ' Setting Document on the dialog makes the printer choice apply to pdoc's PrinterSettings.
        ' Printing therefore starts only after OK and uses that choice.
        If pdial.ShowDialog = Windows.Forms.DialogResult.OK Then
            pdoc.Print()
            pdoc.Dispose()
            pdial.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Replaces chemin in place with the text after the last backslash. For example,
    ''' D:\proj\data\Ex1.txt gives Ex1.txt: length 21 minus position 13 leaves 8 characters. With no
    ''' backslash, InStrRev returns 0 and the whole trimmed string is kept. An empty string stays
    ''' empty.
    ''' </summary>
    Private Sub Lecture_chaine(ByRef chemin As String)
        Dim p, pos As Integer
        ' An exception is caught and ignored, so chemin keeps whatever value it had at that point.
        Try
            chemin = Trim(chemin)
            p = Len(chemin)
            pos = InStrRev(chemin, "\")
            p = p - pos
            chemin = Microsoft.VisualBasic.Right(chemin, p)
        Catch err As Exception
            'Execution en cas d'erreur
        End Try
    End Sub
End Class
