' Stand-in for the Esc_Print report printer (a report template filled with data tables and
' parameters, printed on a Windows printer or previewed). The template is the plain format of
' PrintClass.vb: {name} is a parameter given by add_para; a [loop table] ... [end] block runs once
' per row of the table of that name, where {column} is the row's value and {*} all its values.
' ForcePrint appends the filled report to Tools.DevicePath\报表.txt; Print_View shows it in a
' window that does not wait.
Imports System.IO

Namespace Esc_Print
    Public Class FRX_Class
        Public PrinterName As String = ""
        Public FastPrintFile As String = ""

        Private oTables As New List(Of DataTable)
        Private oParas As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public Sub InitPrint()
            oTables.Clear()
            oParas.Clear()
        End Sub

        Public Sub InitPrint_View()
            InitPrint()
        End Sub

        Public Sub Add_DataTable(ByVal dt As DataTable)
            oTables.Add(dt)
        End Sub

        Public Sub add_para(ByVal sName As String, ByVal sValue As String)
            oParas(sName) = sValue
        End Sub

        Public Sub ForcePrint()
            Tools.WriteDevice("报表.txt", "报表 " & PrinterName & " " & Path.GetFileName(FastPrintFile), Fill())
        End Sub

        Public Sub Print_View()
            Dim oFrm As New Form
            Dim oText As New TextBox
            oText.Multiline = True
            oText.ReadOnly = True
            oText.ScrollBars = ScrollBars.Both
            oText.Dock = DockStyle.Fill
            oText.Font = New System.Drawing.Font("宋体", 10)
            oText.Text = Fill()
            oFrm.Text = "打印预览 " & Path.GetFileName(FastPrintFile)
            oFrm.Size = New Size(640, 720)
            oFrm.Controls.Add(oText)
            oFrm.Show()
        End Sub

        Private Function Fill() As String
            Return Tools.Render(File.ReadAllLines(FastPrintFile), AddressOf FieldValue, AddressOf RowCount)
        End Function

        Private Function FindTable(ByVal sTable As String) As DataTable
            For Each dt As DataTable In oTables
                If String.Equals(dt.TableName, sTable, StringComparison.OrdinalIgnoreCase) Then Return dt
            Next
            Return Nothing
        End Function

        Private Function RowCount(ByVal sTable As String) As Integer
            Dim dt As DataTable = FindTable(sTable)
            If dt Is Nothing Then Return 0
            Return dt.Rows.Count
        End Function

        Private Function FieldValue(ByVal sTable As String, ByVal sField As String, ByVal nRow As Integer) As String
            If nRow < 0 Then
                If oParas.ContainsKey(sField) Then Return oParas(sField)
                Return ""
            End If
            Dim dRow As DataRow = FindTable(sTable).Rows(nRow)
            If sField = "*" Then Return String.Join("  ", dRow.ItemArray)
            If Not dRow.Table.Columns.Contains(sField) Then Return ""
            Return dRow(sField).ToString
        End Function
    End Class
End Namespace
