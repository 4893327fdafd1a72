' Stand-in for the spreadsheet library (a paid one) that the scale key-sheet screen uses to write
' its .xls and print it. It hands the workbook to NPOI (HSSF .xls): cells, column widths and row
' heights, and one kind of cell style (alignment, wrap, font, borders). SheetRender.vb draws it.
Imports System.IO
Imports NPOI.HSSF.UserModel
Imports SS = NPOI.SS.UserModel

Namespace Aspose.Cells
    Public Enum TextAlignmentType
        General
        Center
    End Enum

    Public Enum BorderType
        TopBorder
        BottomBorder
        LeftBorder
        RightBorder
    End Enum

    Public Enum CellBorderType
        None
        Dotted
    End Enum

    Public Class Workbook
        Friend oBook As SS.IWorkbook
        Public ReadOnly Worksheets As WorksheetCollection
        Public ReadOnly Styles As StyleCollection

        ''' <summary>A new workbook with one empty sheet.</summary>
        Public Sub New()
            oBook = New HSSFWorkbook
            oBook.CreateSheet("Sheet1")
            Worksheets = New WorksheetCollection(Me)
            Styles = New StyleCollection(Me)
        End Sub

        ''' <summary>The .xls workbook of that file.</summary>
        Public Sub New(ByVal sFile As String)
            Using oStream As New FileStream(sFile, FileMode.Open, FileAccess.Read)
                oBook = New HSSFWorkbook(oStream)
            End Using
            Worksheets = New WorksheetCollection(Me)
            Styles = New StyleCollection(Me)
        End Sub

        ''' <summary>Writes the workbook as an .xls file.</summary>
        Public Sub Save(ByVal sFile As String)
            Using oStream As New FileStream(sFile, FileMode.Create, FileAccess.Write)
                oBook.Write(oStream)
            End Using
        End Sub
    End Class

    Public Class WorksheetCollection
        Private oWb As Workbook

        Friend Sub New(ByVal wb As Workbook)
            oWb = wb
        End Sub

        Default Public ReadOnly Property Item(ByVal nIndex As Integer) As Worksheet
            Get
                Return New Worksheet(oWb, oWb.oBook.GetSheetAt(nIndex))
            End Get
        End Property
    End Class

    Public Class Worksheet
        Friend oWb As Workbook
        Friend oSheet As SS.ISheet
        Public ReadOnly Cells As Cells

        Friend Sub New(ByVal wb As Workbook, ByVal oSh As SS.ISheet)
            oWb = wb
            oSheet = oSh
            Cells = New Cells(oSh)
        End Sub
    End Class

    Public Class Cells
        Private oSheet As SS.ISheet

        Friend Sub New(ByVal oSh As SS.ISheet)
            oSheet = oSh
        End Sub

        Default Public ReadOnly Property Item(ByVal nRow As Integer, ByVal nCol As Integer) As Cell
            Get
                Dim oRow As SS.IRow = GetRow(nRow)
                Dim oCell As SS.ICell = oRow.GetCell(nCol)
                If oCell Is Nothing Then oCell = oRow.CreateCell(nCol)
                Return New Cell(oCell)
            End Get
        End Property

        ''' <summary>Column width in inches (96 pixels each; a character is 7 pixels plus 5 of margin).</summary>
        Public Sub SetColumnWidthInch(ByVal nCol As Integer, ByVal dInch As Double)
            oSheet.SetColumnWidth(nCol, CInt((dInch * 96 - 5) / 7 * 256))
        End Sub

        Public Sub SetRowHeightInch(ByVal nRow As Integer, ByVal dInch As Double)
            GetRow(nRow).HeightInPoints = CSng(dInch * 72)
        End Sub

        Private Function GetRow(ByVal nRow As Integer) As SS.IRow
            Dim oRow As SS.IRow = oSheet.GetRow(nRow)
            If oRow Is Nothing Then oRow = oSheet.CreateRow(nRow)
            Return oRow
        End Function
    End Class

    Public Class Cell
        Private oCell As SS.ICell

        Friend Sub New(ByVal oC As SS.ICell)
            oCell = oC
        End Sub

        Public Sub PutValue(ByVal sValue As String)
            oCell.SetCellValue(sValue)
        End Sub

        Public Sub SetStyle(ByVal oStyle As Style)
            oCell.CellStyle = oStyle.oStyle
        End Sub
    End Class

    Public Class StyleCollection
        Private oWb As Workbook
        Private oList As New List(Of Style)

        Friend Sub New(ByVal wb As Workbook)
            oWb = wb
        End Sub

        ''' <summary>Adds a new style and gives its index.</summary>
        Public Function Add() As Integer
            oList.Add(New Style(oWb.oBook))
            Return oList.Count - 1
        End Function

        Default Public ReadOnly Property Item(ByVal nIndex As Integer) As Style
            Get
                Return oList(nIndex)
            End Get
        End Property
    End Class

    Public Class Style
        Friend oStyle As SS.ICellStyle
        Private eAlign As TextAlignmentType = TextAlignmentType.General
        Public ReadOnly Font As Font

        Friend Sub New(ByVal oBook As SS.IWorkbook)
            oStyle = oBook.CreateCellStyle()
            Dim oFont As SS.IFont = oBook.CreateFont()
            oStyle.SetFont(oFont)
            Font = New Font(oFont)
        End Sub

        Public Property HorizontalAlignment As TextAlignmentType
            Get
                Return eAlign
            End Get
            Set(ByVal value As TextAlignmentType)
                eAlign = value
                oStyle.Alignment = If(value = TextAlignmentType.Center, SS.HorizontalAlignment.Center, SS.HorizontalAlignment.General)
            End Set
        End Property

        Public Property IsTextWrapped As Boolean
            Get
                Return oStyle.WrapText
            End Get
            Set(ByVal value As Boolean)
                oStyle.WrapText = value
            End Set
        End Property

        Public ReadOnly Property Borders(ByVal eType As BorderType) As Border
            Get
                Return New Border(oStyle, eType)
            End Get
        End Property
    End Class

    Public Class Font
        Private oFont As SS.IFont

        Friend Sub New(ByVal oNew As SS.IFont)
            oFont = oNew
        End Sub

        Public Property Name As String
            Get
                Return oFont.FontName
            End Get
            Set(ByVal value As String)
                oFont.FontName = value
            End Set
        End Property

        Public Property Size As Integer
            Get
                Return CInt(oFont.FontHeightInPoints)
            End Get
            Set(ByVal value As Integer)
                oFont.FontHeightInPoints = CShort(value)
            End Set
        End Property
    End Class

    Public Class Border
        Private oStyle As SS.ICellStyle
        Private eType As BorderType

        Friend Sub New(ByVal oS As SS.ICellStyle, ByVal eT As BorderType)
            oStyle = oS
            eType = eT
        End Sub

        ''' <summary>
        ''' LineStyle can only be set in this stub; in Aspose.Cells it can also be read back.
        ''' </summary>
        Public WriteOnly Property LineStyle As CellBorderType
            Set(ByVal value As CellBorderType)
                Dim eLine As SS.BorderStyle = If(value = CellBorderType.Dotted, SS.BorderStyle.Dotted, SS.BorderStyle.None)
                Select Case eType
                    Case BorderType.TopBorder : oStyle.BorderTop = eLine
                    Case BorderType.BottomBorder : oStyle.BorderBottom = eLine
                    Case BorderType.LeftBorder : oStyle.BorderLeft = eLine
                    Case BorderType.RightBorder : oStyle.BorderRight = eLine
                End Select
            End Set
        End Property
    End Class
End Namespace
