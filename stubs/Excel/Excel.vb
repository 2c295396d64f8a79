' Stand-in for Microsoft Excel (its interop assembly Microsoft.Office.Interop.Excel): there is no
' Excel and no COM here. Only the members that the program calls. It works on a real .xls through
' NPOI: Open reads the workbook, Value sets a cell (rows and columns from 1), Save writes the
' workbook back to the path it was opened from.
Imports System.IO
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

Public Class Application
    Public ReadOnly Property Workbooks As New Workbooks
    Public Property Visible As Boolean

    Public ReadOnly Property ActiveWorkbook As Workbook
        Get
            Return Workbooks.Actif
        End Get
    End Property
End Class

Public Class Workbooks
    Friend Actif As Workbook

    Public Function Open(ByVal Filename As String) As Workbook
        Actif = New Workbook(Filename)
        Return Actif
    End Function
End Class

Public Class Workbook
    Private ReadOnly chemin As String
    Private ReadOnly classeur As HSSFWorkbook

    Friend Sub New(ByVal chemin As String)
        Me.chemin = chemin
        Using flux As FileStream = File.OpenRead(chemin)
            classeur = New HSSFWorkbook(flux)
        End Using
    End Sub

    Public ReadOnly Property Worksheets(ByVal Index As String) As Worksheet
        Get
            Return New Worksheet(classeur, classeur.GetSheet(Index))
        End Get
    End Property

    Public Sub Save()
        Using flux As FileStream = File.Create(chemin)
            classeur.Write(flux)
        End Using
    End Sub
End Class

Public Class Worksheet
    Private ReadOnly classeur As HSSFWorkbook
    Private ReadOnly feuille As ISheet

    Friend Sub New(ByVal classeur As HSSFWorkbook, ByVal feuille As ISheet)
        Me.classeur = classeur
        Me.feuille = feuille
    End Sub

    Public Sub [Select]()
        classeur.SetActiveSheet(classeur.GetSheetIndex(feuille))
    End Sub

    Public ReadOnly Property Cells(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer) As Range
        Get
            Dim ligne As IRow = If(feuille.GetRow(RowIndex - 1), feuille.CreateRow(RowIndex - 1))
            Return New Range(If(ligne.GetCell(ColumnIndex - 1), ligne.CreateCell(ColumnIndex - 1)))
        End Get
    End Property
End Class

Public Class Range
    Private ReadOnly cellule As ICell

    Friend Sub New(ByVal cellule As ICell)
        Me.cellule = cellule
    End Sub

    Public WriteOnly Property Value As Object
        Set(ByVal valeur As Object)
            cellule.SetCellValue(CStr(valeur))
        End Set
    End Property
End Class
