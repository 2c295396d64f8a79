''' <summary>
''' The sample case as the program loads it at start. The general reset leaves the soil weight
''' factors, the HA spacings and the anchorage angle as an earlier test set them: they go back to
''' their start values here.
''' </summary>
Friend Module Cas

    Public Sub Exemple()
        Mise_a_zero_generale()
        Initialisation()
        ELU = 0 : ELS = 0 : dss = 0 : espmin = 0 : espMax = 0 : angle1 = 0
    End Sub

    ''' <summary>
    ''' The sample's centred loads with HA bars (frmAcier's defaults): Sbael asks nothing.
    ''' </summary>
    Public Sub Exemple_HA_centre()
        Exemple()
        mty(1, 1) = 0 : mty(2, 1) = 0
        Type_acier = 2 : espmin = 0.1 : espMax = 0.33 : angle1 = 135
    End Sub

    ''' <summary>
    ''' The same on a 0,5 x 0,5 m column with 12 HA 14 starter bars, under N at the ELU and the ELS.
    ''' </summary>
    Public Sub Poteau_carre_HA(ByVal Nelu As Double, ByVal Nels As Double)
        Exemple_HA_centre()
        pa = 0.5 : pb = 0.5 : nbag = 4 : nbap = 4 : Ha = 0.014
        p(1, 1) = Nelu : p(2, 1) = Nels
    End Sub

    ''' <summary>
    ''' Runs Calcul with the tests' user answering each message that it shows, and gives their titles.
    ''' </summary>
    Public Function Calcul_repondu(ByRef lire As Integer) As List(Of String)
        Using fermeur As New Fermeur
            Sbael(lire)
            Return fermeur.Titres
        End Using
    End Function

End Module
