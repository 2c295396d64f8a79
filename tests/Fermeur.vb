Imports System.Collections.Generic
Imports System.Linq

''' <summary>
''' Stands in for the user in front of a modal window (splash, message box): a timer of the test's
''' thread answers each modal form that opens with its default button, or closes it, and keeps its
''' title.
''' </summary>
Friend Class Fermeur
    Implements IDisposable

    Public ReadOnly Titres As New List(Of String)
    ''' <summary>
    ''' Closes each window, as its Annuler button does, instead of answering with its default button.
    ''' </summary>
    Public Annule As Boolean
    Private ReadOnly minuterie As New Timer With {.Interval = 200}
    Private ReadOnly vues As New HashSet(Of Form)

    Public Sub New()
        AddHandler minuterie.Tick, AddressOf Fermer
        minuterie.Start()
    End Sub

    Private Sub Fermer(ByVal sender As Object, ByVal e As EventArgs)
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
            If frm.Modal AndAlso vues.Add(frm) Then
                Titres.Add(frm.Text)
                If frm.AcceptButton Is Nothing OrElse Annule Then frm.Close() Else frm.AcceptButton.PerformClick()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        minuterie.Dispose()
    End Sub
End Class
