' Stand-in for Microsoft Word (its interop assembly Microsoft.Office.Interop.Word): there is no Word
' and no COM here. Only the members that the program calls. It keeps the document for real:
' TypeText adds to the current paragraph, TypeParagraph or a line break in the typed text starts a
' new one; header text is kept and formatting values are only kept. When the program sets
' Visible = True, each document is written, headers then paragraphs, one a line, to
' DocumentN.txt in the working folder, named as Word names new documents, and its path is printed.
Imports System.Collections.Generic
Imports System.IO

Public Enum WdHeaderFooterIndex
    wdHeaderFooterPrimary = 1
    wdHeaderFooterFirstPage
    wdHeaderFooterEvenPages
End Enum
Public Enum WdPageNumberAlignment
    wdAlignPageNumberOutside
End Enum
Public Enum WdSaveOptions
    wdDoNotSaveChanges
End Enum
Public Enum WdTabAlignment
    wdAlignTabRight
End Enum
Public Enum WdColor
    wdColorBlue
End Enum
Public Enum WdUnderline
    wdUnderlineNone
    wdUnderlineSingle
End Enum
Public Enum WdBorderType
    wdBorderBottom
End Enum
Public Enum WdLineWidth
    wdLineWidth225pt
End Enum

Public Class Application
    Public ReadOnly Property Documents As New Documents

    Public WriteOnly Property Visible As Boolean
        Set(ByVal value As Boolean)
            If value Then
                For Each doc As Document In Documents.Liste
                    doc.Ecrire()
                Next
            End If
        End Set
    End Property

    ''' <summary>The insertion point, at the end of the last document added.</summary>
    Public ReadOnly Property Selection As Selection
        Get
            Return New Selection(Documents.Liste(Documents.Liste.Count - 1))
        End Get
    End Property

    ''' <summary>Closes the documents without saving; what was shown stays on disk.</summary>
    Public Sub Quit(Optional ByVal SaveChanges As Object = Nothing)
        Documents.Liste.Clear()
    End Sub
End Class

Public Class ApplicationClass
    Inherits Application
End Class

Public Class Documents
    Private Shared compteur As Integer
    Friend ReadOnly Liste As New List(Of Document)

    Public Function Add() As Document
        compteur += 1
        Liste.Add(New Document("Document" & compteur))
        Return Liste(Liste.Count - 1)
    End Function
End Class

Public Class Document
    Private ReadOnly nom As String
    Private ReadOnly tout As New Range
    Public ReadOnly Property Paragraphs As New Paragraphs
    Public ReadOnly Property Sections As New Sections
    Public ReadOnly Property PageSetup As New PageSetup

    Friend Sub New(ByVal nom As String)
        Me.nom = nom
    End Sub

    Public Function Range() As Range
        Return tout
    End Function

    Friend Sub Ecrire()
        Dim lignes As New List(Of String)
        For Each section As Section In Sections.Liste
            For Each entete As HeaderFooter In section.Headers.Liste.Values
                lignes.Add(entete.Range.Text)
            Next
        Next
        For Each paragraphe As Paragraph In Paragraphs.Liste
            lignes.Add(paragraphe.Range.Text)
        Next
        Dim chemin As String = Path.Combine(Directory.GetCurrentDirectory(), nom & ".txt")
        File.WriteAllLines(chemin, lignes)
        Console.WriteLine(chemin)
    End Sub
End Class

Public Class Selection
    Private ReadOnly doc As Document

    Friend Sub New(ByVal doc As Document)
        Me.doc = doc
    End Sub

    Public Sub TypeText(ByVal Text As String)
        Dim morceaux() As String = Text.Replace(vbCrLf, vbCr).Replace(vbLf, vbCr).Split(CChar(vbCr))
        Dim liste As List(Of Paragraph) = doc.Paragraphs.Liste
        liste(liste.Count - 1).Range.Text &= morceaux(0)
        For i As Integer = 1 To morceaux.Length - 1
            TypeParagraph()
            liste(liste.Count - 1).Range.Text = morceaux(i)
        Next
    End Sub

    Public Sub TypeParagraph()
        doc.Paragraphs.Liste.Add(New Paragraph)
    End Sub
End Class

Public Class Paragraphs
    Friend ReadOnly Liste As New List(Of Paragraph) From {New Paragraph}

    Public ReadOnly Property Count As Integer
        Get
            Return Liste.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal Index As Integer) As Paragraph
        Get
            Return Liste(Index - 1)
        End Get
    End Property
End Class

Public Class Paragraph
    Public ReadOnly Property Range As New Range
    Public ReadOnly Property TabStops As New TabStops
    Public ReadOnly Property Borders As New Borders
End Class

Public Class Range
    Public Property Text As String = ""
    Public ReadOnly Property Font As New Font
    Public Property Bold As Integer
    Public Property Italic As Integer
    Public Property Underline As WdUnderline

    ''' <summary>The selection always stands at the end of the last document, so there is nothing to move.</summary>
    Public Sub [Select]()
    End Sub
End Class

Public Class Font
    Public Property Name As String
    Public Property Size As Single
    Public Property Color As WdColor
End Class

Public Class TabStops
    Friend ReadOnly Liste As New List(Of KeyValuePair(Of Single, WdTabAlignment))

    Public Sub Add(ByVal Position As Single, Optional ByVal Alignment As WdTabAlignment = WdTabAlignment.wdAlignTabRight)
        Liste.Add(New KeyValuePair(Of Single, WdTabAlignment)(Position, Alignment))
    End Sub
End Class

''' <summary>A collection whose members are made the first time they are asked for.</summary>
Public Class ParIndex(Of TIndex, T As New)
    Friend ReadOnly Liste As New SortedDictionary(Of TIndex, T)

    Default Public ReadOnly Property Item(ByVal Index As TIndex) As T
        Get
            If Not Liste.ContainsKey(Index) Then Liste(Index) = New T
            Return Liste(Index)
        End Get
    End Property
End Class

Public Class Borders
    Inherits ParIndex(Of WdBorderType, Border)
End Class

Public Class Border
    Public Property Visible As Boolean
    Public Property Color As WdColor
    Public Property LineWidth As WdLineWidth
End Class

Public Class Sections
    Friend ReadOnly Liste As New List(Of Section) From {New Section}

    Default Public ReadOnly Property Item(ByVal Index As Integer) As Section
        Get
            Return Liste(Index - 1)
        End Get
    End Property
End Class

Public Class Section
    Public ReadOnly Property Headers As New HeadersFooters
    Public ReadOnly Property Footers As New HeadersFooters
End Class

Public Class HeadersFooters
    Inherits ParIndex(Of WdHeaderFooterIndex, HeaderFooter)
End Class

Public Class HeaderFooter
    Public ReadOnly Property Range As New Range
    Public ReadOnly Property PageNumbers As New PageNumbers
End Class

Public Class PageNumbers
    Public Property Alignment As WdPageNumberAlignment
    Public Property RestartNumberingAtSection As Boolean
    Public Property StartingNumber As Integer

    Public Sub Add(ByVal PageNumberAlignment As WdPageNumberAlignment)
        Alignment = PageNumberAlignment
    End Sub
End Class

Public Class PageSetup
    Public ReadOnly Property TextColumns As New TextColumns
    Public Property OddAndEvenPagesHeaderFooter As Boolean
    Public Property DifferentFirstPageHeaderFooter As Boolean
End Class

Public Class TextColumns
    Public Property Count As Integer

    Public Sub SetCount(ByVal NumColumns As Integer)
        Count = NumColumns
    End Sub
End Class
