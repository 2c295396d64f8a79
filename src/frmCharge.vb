''' <summary>
''' Loads N, Mx, My, Hx and Hy at the ELU (row 1) and the ELS (row 2) of combinations 1 to 4, with
''' comb(1, c) for the allowed soil pressure raised to 4/3 q and comb(2, c) for the rare ELS
''' combination. Nud1 picks the combination. The boxes work on a copy, which OK writes back to
''' General and Annuler drops.
''' </summary>
Public Class frmCharge
    Dim cp, cmx, cmy, cHx, cHy, ccomb As Double(,)
    Dim Numero As Integer = 1

    Private Sub frmCharge_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cp = p.Clone() : cmx = mx.Clone() : cmy = mty.Clone()
        cHx = Hx.Clone() : cHy = Hy.Clone() : ccomb = comb.Clone()
        Call Affichage()
    End Sub

    Private Function Boites(ByVal ligne As Integer) As TextBox()
        If ligne = 1 Then Return New TextBox() {TextN1, TextMx1, TextMy1, TextHx1, TextHy1}
        Return New TextBox() {TextN2, TextMx2, TextMy2, TextHx2, TextHy2}
    End Function

    ''' <summary>
    ''' The copies of N, Mx, My, Hx and Hy, in the order of the boxes of a row.
    ''' </summary>
    Private Function Valeurs() As Double()(,)
        Return New Double()(,) {cp, cmx, cmy, cHx, cHy}
    End Function

    Private Sub Affichage()
        Dim ligne, k As Integer
        For ligne = 1 To 2
            Dim boite() As TextBox = Boites(ligne)
            For k = 0 To 4
                boite(k).Text = Format(Valeurs()(k)(ligne, Numero), "0.###")
            Next k
        Next ligne
        ChkELU.Checked = (ccomb(1, Numero) = 1)
        ChkELS.Checked = (ccomb(2, Numero) = 1)
    End Sub

    ''' <summary>
    ''' Reads the boxes of the combination shown into the copy. An empty box is read as 0.
    ''' </summary>
    Private Sub Lecture()
        Dim ligne, k As Integer
        For ligne = 1 To 2
            Dim boite() As TextBox = Boites(ligne)
            For k = 0 To 4
                If boite(k).Text = "" Then boite(k).Text = "0"
                Valeurs()(k)(ligne, Numero) = CDbl(boite(k).Text)
            Next k
        Next ligne
        ccomb(1, Numero) = If(ChkELU.Checked, 1, 0)
        ccomb(2, Numero) = If(ChkELS.Checked, 1, 0)
    End Sub

    Private Sub Nud1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Nud1.ValueChanged
        If cp Is Nothing Then Exit Sub
        Call Lecture()
        Numero = CInt(Nud1.Value)
        Call Affichage()
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Call Lecture()
        p = cp : mx = cmx : mty = cmy : Hx = cHx : Hy = cHy : comb = ccomb
        Me.Dispose()
        Me.Finalize()
    End Sub

    Private Sub BtnAnnul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAnnul.Click
        Me.Dispose()
        Me.Finalize()
    End Sub

    Private Sub Text_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextN1.Enter, TextMx1.Enter, TextMy1.Enter, TextHx1.Enter, TextHy1.Enter, TextN2.Enter, TextMx2.Enter, TextMy2.Enter, TextHx2.Enter, TextHy2.Enter
        sender.SelectionStart = 0
        sender.SelectionLength = sender.Text.Length
    End Sub

    ''' <summary>
    ''' Moments and horizontal forces may be negative, so the minus sign is let through.
    ''' </summary>
    Private Sub Text_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextN1.KeyPress, TextMx1.KeyPress, TextMy1.KeyPress, TextHx1.KeyPress, TextHy1.KeyPress, TextN2.KeyPress, TextMx2.KeyPress, TextMy2.KeyPress, TextHx2.KeyPress, TextHy2.KeyPress
        Call General.Gestion_Keypress(e, sender, False)
    End Sub

End Class
