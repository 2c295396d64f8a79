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

End Module
