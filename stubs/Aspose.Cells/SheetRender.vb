' Stand-in for the spreadsheet library's renderer (see Workbook.vb): draws a sheet of the NPOI
' workbook with System.Drawing, the whole sheet as one page, to a bitmap; "printing" appends the sheet's text to the
' report printer's device file (Device/报表.txt) as the Esc_Print stand-ins do, never to a real printer.
Imports System.Drawing.Drawing2D
Imports SS = NPOI.SS.UserModel

Namespace Aspose.Cells
    Public Enum PrintingPageType
        [Default]
    End Enum
End Namespace

Namespace Aspose.Cells.Rendering
    ''' <summary>The sheet is always drawn as one page; the options are kept as given.</summary>
    Public Class ImageOrPrintOptions
        Public Property ImageFormat As System.Drawing.Imaging.ImageFormat = System.Drawing.Imaging.ImageFormat.Png
        Public Property OnePagePerSheet As Boolean
        Public Property PrintingPage As PrintingPageType
    End Class

    Public Class SheetRender
        Private oWs As Worksheet

        ''' <summary>
        ''' opt is not kept, so ImageFormat, OnePagePerSheet and PrintingPage change nothing in this
        ''' stub, unlike Aspose.Cells, where these options shape how the sheet is rendered and split
        ''' into pages.
        ''' </summary>
        Public Sub New(ByVal ws As Worksheet, ByVal opt As ImageOrPrintOptions)
            oWs = ws
        End Sub

        ''' <summary>The sheet as a picture at 96 dpi.</summary>
        Public Function ToImage(ByVal nPage As Integer) As Bitmap
            Dim aColW() As Integer = ColumnWidths()
            Dim aRowH() As Integer = RowHeights()
            Dim b As New Bitmap(Math.Max(1, aColW.Sum + 1), Math.Max(1, aRowH.Sum + 1))
            b.SetResolution(96, 96)
            Using g As Graphics = Graphics.FromImage(b)
                g.Clear(Color.White)
                Dim nTop As Integer = 0
                For nRow As Integer = 0 To aRowH.Length - 1
                    Dim nLeft As Integer = 0
                    For nCol As Integer = 0 To aColW.Length - 1
                        Dim oRow As SS.IRow = oWs.oSheet.GetRow(nRow)
                        If oRow IsNot Nothing AndAlso oRow.GetCell(nCol) IsNot Nothing Then
                            DrawCell(g, oRow.GetCell(nCol), New Rectangle(nLeft, nTop, aColW(nCol), aRowH(nRow)))
                        End If
                        nLeft += aColW(nCol)
                    Next
                    nTop += aRowH(nRow)
                Next
            End Using
            Return b
        End Function

        ''' <summary>Prints the sheet on the named printer: one line per filled cell, [row,column] and its text.</summary>
        Public Sub ToPrinter(ByVal sPrinterName As String)
            Dim sb As New System.Text.StringBuilder
            For nRow As Integer = 0 To oWs.oSheet.LastRowNum
                Dim oRow As SS.IRow = oWs.oSheet.GetRow(nRow)
                If oRow Is Nothing Then Continue For
                For Each oCell As SS.ICell In oRow.Cells
                    Dim sText As String = oCell.ToString.Replace(vbCrLf, " ").Trim
                    If sText <> "" Then sb.Append("[" & nRow & "," & oCell.ColumnIndex & "] " & sText & vbCrLf)
                Next
            Next
            Esc_Print.Tools.WriteDevice("报表.txt", "打印 " & sPrinterName, sb.ToString)
        End Sub

        ' Column widths are kept in 1/256 of a character of 7 pixels, plus 5 pixels of margin.
        Private Function ColumnWidths() As Integer()
            Dim nCols As Integer = 0
            For nRow As Integer = 0 To oWs.oSheet.LastRowNum
                Dim oRow As SS.IRow = oWs.oSheet.GetRow(nRow)
                If oRow IsNot Nothing Then nCols = Math.Max(nCols, CInt(oRow.LastCellNum))
            Next
            Dim aW(nCols - 1) As Integer
            For nCol As Integer = 0 To nCols - 1
                aW(nCol) = CInt(oWs.oSheet.GetColumnWidth(nCol) / 256 * 7 + 5)
            Next
            Return aW
        End Function

        Private Function RowHeights() As Integer()
            Dim aH(oWs.oSheet.LastRowNum) As Integer
            For nRow As Integer = 0 To aH.Length - 1
                Dim oRow As SS.IRow = oWs.oSheet.GetRow(nRow)
                aH(nRow) = CInt(If(oRow Is Nothing, oWs.oSheet.DefaultRowHeightInPoints, oRow.HeightInPoints) * 96 / 72)
            Next
            Return aH
        End Function

        Private Sub DrawCell(ByVal g As Graphics, ByVal oCell As SS.ICell, ByVal r As Rectangle)
            Dim oStyle As SS.ICellStyle = oCell.CellStyle
            DrawBorder(g, oStyle.BorderTop, r.Left, r.Top, r.Right, r.Top)
            DrawBorder(g, oStyle.BorderBottom, r.Left, r.Bottom, r.Right, r.Bottom)
            DrawBorder(g, oStyle.BorderLeft, r.Left, r.Top, r.Left, r.Bottom)
            DrawBorder(g, oStyle.BorderRight, r.Right, r.Top, r.Right, r.Bottom)
            Dim oFont As SS.IFont = oStyle.GetFont(oWs.oWb.oBook)
            Using f As New System.Drawing.Font(oFont.FontName, CSng(oFont.FontHeightInPoints), GraphicsUnit.Point), sf As New StringFormat
                If oStyle.Alignment = SS.HorizontalAlignment.Center Then sf.Alignment = StringAlignment.Center
                sf.LineAlignment = If(oStyle.VerticalAlignment = SS.VerticalAlignment.Top, StringAlignment.Near, If(oStyle.VerticalAlignment = SS.VerticalAlignment.Center, StringAlignment.Center, StringAlignment.Far))
                If Not oStyle.WrapText Then sf.FormatFlags = StringFormatFlags.NoWrap
                ' Text is always drawn in black and cell fills are never painted, whereas
                ' Aspose.Cells renders the cell's font and fill colours.
                g.DrawString(oCell.ToString, f, Brushes.Black, r, sf)
            End Using
        End Sub

        Private Shared Sub DrawBorder(ByVal g As Graphics, ByVal eLine As SS.BorderStyle, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer)
            If eLine = SS.BorderStyle.None Then Exit Sub
            Using p As New Pen(Color.Black)
                If eLine = SS.BorderStyle.Dotted Then p.DashStyle = DashStyle.Dot
                g.DrawLine(p, x1, y1, x2, y2)
            End Using
        End Sub
    End Class
End Namespace
