' Lays out a grid of DjSpItem touch keys across the two panels of sP, fills them from the spgroup
' rows whose bz matches GroupBz, and exports the same key layout through Aspose.Cells as an Excel
' sheet, a JPEG image or a printout. On load and on refresh, InitData numbers and wires the items,
' queries dTab, then pushes each row onto the item whose name matches its id. Each export path
' calls MakeExcelFile first, which reloads dTab and writes sKeyFile.Xls. SaveToJpg and PrintCells
' then reopen that file, so they depend on it having been saved.
Imports XsClass
Imports Aspose.Cells
Imports Aspose.Cells.Rendering

Public Class DjTouchControl
    Public parentId As String = ""
    Dim dGroupTab As DataTable
    Dim dRunTable As DataTable
    Public oParentNode As System.Windows.Forms.TreeNode
    ''' <summary>
    ''' Matched against spgroup.bz in setData, so changing it before load or refresh selects another
    ''' key group.
    ''' </summary>
    Public GroupBz As String = "@ACLAS"
    ''' <summary>
    ''' Handed to every DjSpItem as dSpTab in setInitSp, so it must be assigned before the control
    ''' loads.
    ''' </summary>
    Public dSP As DataTable
    ''' <summary>
    ''' Rows from setData with columns id, mc, other1 and lsj, read by ShowItems to fill the keys
    ''' and by getShow during export.
    ''' </summary>
    Private dTab As DataTable
    Private sKeyFile As String = IO.Path.Combine(AppPath, "按键纸") '按键纸文件(.Xls/.jpg)放在程序文件夹
    ''' <summary>
    ''' The order matters: setInitSp must give the items their T names before ShowItems looks them
    ''' up by name, and setData fills dTab in between. Any exception is shown, and the progress
    ''' window is still disposed in Finally.
    ''' </summary>
    Private Sub InitData()
        Dim oRun As New smartOneLight.running
        Try
            oRun.Text = "正在得到服务器数据..."
            oRun.Show()
            ' Lets the progress window paint before the blocking database call.
            Application.DoEvents()
            setInitSp()
            setData()
            ShowItems()
        Catch ex As Exception
            Call smartOneLight.Tools.ShowErr(ex, "")
        Finally
            Call oRun.Dispose()
        End Try
    End Sub


    Public Sub setData()
        Dim str As String = ""
        ' In the standalone edition the price comes from zsp0 by item number; otherwise it comes
        ' from sc0 for the current Scno, so the same key can show a different lsj per Scno value.
        ' Single quotes are doubled so the values stay inside the SQL literals.
        If PublicDim.meVer = XsSetInfo.AppVer.单机版 Then
            str = "select id,mc,other1,(select lsj from zsp0 where zsp0.spno=spgroup.mc) as lsj from spgroup where bz='" & Replace(GroupBz, "'", "''") & "'"
        Else
            str = "select id,mc,other1,(select lsj from sc0 where sc0.no1='" & Replace(PublicDim.PPara.Scno.Value, "'", "''") & "'  and sc0.spno=spgroup.mc) as lsj from spgroup where bz='" & Replace(GroupBz, "'", "''") & "'"
        End If
        dTab = PublicDim.Acc.GetDataTable(str, "Table")
    End Sub

    Private Sub ShowItems()
        ' Returns silently when setData has not produced a table.
        If dTab Is Nothing Then Return
        Dim nIndex As String = "01"
        Dim Spno As String = ""
        Dim longmc As String = ""
        Dim Lsj As Decimal = 0@
        For Each dRow As DataRow In dTab.Rows
            nIndex = dRow("id").ToString
            Spno = dRow("mc").ToString
            longmc = dRow("other1").ToString
            ' Val turns a blank or non-numeric price into 0.
            Lsj = Val(dRow("lsj").ToString)
            ' Val strips leading zeros, so an id of "07" finds the control named T7. Panel1 is
            ' searched before Panel2, and rows whose id matches no control are skipped.
            Dim c() As Control = Me.sP.Panel1.Controls.Find("T" & Val(nIndex.ToString).ToString, False)
            If c.Length <= 0 Then
                c = Me.sP.Panel2.Controls.Find("T" & Val(nIndex.ToString).ToString, False)
            End If
            If c.Length >= 1 Then
                Dim ci As DjSpItem = CType(c(0), DjSpItem)
                ci.spno = Spno
                ci.longmc = longmc
                ci.Lsj = Lsj
                ci.setValue()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Called by whichever item raised SelectChanged; only that sender ends with isSelect True, and
    ''' every other DjSpItem in both panels is cleared.
    ''' </summary>
    Private Sub SelectChanged(ByVal oItem As DjSpItem)

        For Each oCtrl As Control In sP.Panel2.Controls
            If oCtrl.GetType Is GetType(DjSpItem) = True Then
                If Not oCtrl.Equals(oItem) Then
                    CType(oCtrl, DjSpItem).isSelect = False
                Else
                    CType(oCtrl, DjSpItem).isSelect = True
                End If

            End If
        Next

        For Each oCtrl As Control In sP.Panel1.Controls
            If oCtrl.GetType Is GetType(DjSpItem) = True Then
                If Not oCtrl.Equals(oItem) Then
                    CType(oCtrl, DjSpItem).isSelect = False
                Else
                    CType(oCtrl, DjSpItem).isSelect = True
                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' Numbers items from 70 downward, Panel2 first and then Panel1, in each panel's Controls
    ''' order, so the first item in Panel2 becomes T70 with nIndex "70". Removing the handler before
    ''' adding it keeps repeated calls from subscribing SelectChanged twice, since each refresh or
    ''' export runs this again. reSetdata clears each item before ShowItems refills it.
    ''' </summary>
    Private Sub setInitSp()
        Dim nIndex As Integer = 70
        For Each oCtrl As Control In sP.Panel2.Controls
            If oCtrl.GetType Is GetType(DjSpItem) = True Then
                Dim oMeItem As DjSpItem = CType(oCtrl, DjSpItem)
                RemoveHandler oMeItem.SelectChanged, AddressOf SelectChanged
                AddHandler oMeItem.SelectChanged, AddressOf SelectChanged
                oMeItem.dSpTab = Me.dSP
                oMeItem.Name = "T" & nIndex.ToString
                oMeItem.nIndex = nIndex.ToString
                Call oMeItem.reSetdata()
                nIndex = nIndex - 1
            End If
        Next
        For Each oCtrl As Control In sP.Panel1.Controls
            If oCtrl.GetType Is GetType(DjSpItem) = True Then
                Dim oMeItem As DjSpItem = CType(oCtrl, DjSpItem)
                RemoveHandler oMeItem.SelectChanged, AddressOf SelectChanged
                AddHandler oMeItem.SelectChanged, AddressOf SelectChanged
                oMeItem.dSpTab = Me.dSP
                oMeItem.Name = "T" & nIndex.ToString
                oMeItem.nIndex = nIndex.ToString
                Call oMeItem.reSetdata()
                nIndex = nIndex - 1
            End If
        Next

    End Sub


    ''' <summary>
    ''' Fills the keys when the control first loads.
    ''' </summary>
    Private Sub DjTouchControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call InitData()
    End Sub

    Private Sub butt_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_Print.Click
        Call PrintCells()
    End Sub

    Private Function MakeExcelFile() As Boolean


        ' Reloads from the database, so the export reflects current data rather than what is on
        ' screen.
        Call InitData()

        Dim nStart As Integer = 1
        Dim nEnd As Integer = 70 - 35

        Dim nRow As Integer = 1
        Dim nCol As Integer = 1

        Dim wb As Workbook = New Workbook()
        Dim ws As Worksheet = wb.Worksheets(0)
        Dim wCell As Cells = ws.Cells

        Dim iStart As Integer = 1
        Dim iEnd As Integer = 70 - 35
        Dim nIndex As String = ""
        Dim Spno As String = ""
        Dim longmc As String = ""
        Dim Lsj As Decimal = 0@
        Dim dRow As DataRow = Nothing

        Using oRun As New smartOneLight.running
            Try
                oRun.Text = "正在制作Excel文件..."
                oRun.Show()
                Application.DoEvents()
                ' Accessing the added style in the style collection
                Dim style1 As Style = wb.Styles(wb.Styles.Add())

                ' Setting the horizontal alignment of text in the cell
                style1.HorizontalAlignment = TextAlignmentType.Center
                style1.IsTextWrapped = True
                style1.Font.Name = "宋体"
                style1.Font.Size = 7

                ' Setting the line style of the top border
                style1.Borders(BorderType.TopBorder).LineStyle = CellBorderType.Dotted

                ' Setting the line style of the bottom border
                style1.Borders(BorderType.BottomBorder).LineStyle = CellBorderType.Dotted

                ' Setting the line style of the left border
                style1.Borders(BorderType.LeftBorder).LineStyle = CellBorderType.Dotted

                ' Setting the line style of the right border
                style1.Borders(BorderType.RightBorder).LineStyle = CellBorderType.Dotted

                Dim nColCount As Integer = 7
                Dim nRowCount As Integer = 5

                Dim dColW1 As Double = 0.65
                Dim dColH As Double = 0.69


                ' Seven columns of 0.65 inch and two five-row bands of 0.69 inch; rows 6 to 8 keep
                ' the default height and separate the two blocks.
                For n As Integer = 1 To 7
                    wCell.SetColumnWidthInch(n, dColW1)
                Next

                For n As Integer = 1 To 5
                    wCell.SetRowHeightInch(n, dColH)
                Next
                For n As Integer = 9 To 13
                    wCell.SetRowHeightInch(n, dColH)
                Next
                iStart = 1
                iEnd = 70 - 35 + 1

                ' Fills 5 rows by 7 columns, 35 cells in all. Each cell pairs key iStart with key
                ' iEnd = iStart + 35 (the same key pressed twice), and both advance by one per cell in row order.
                For nRow = 1 To 5
                    For nCol = 1 To 7
                        wCell(nRow, nCol).PutValue(getShow(iStart, iEnd))
                        wCell(nRow, nCol).SetStyle(style1)

                        iStart = iStart + 1
                        iEnd = iEnd + 1
                    Next
                Next


                ' Restarting both counters makes the second block repeat the first, giving two
                ' identical copies of the key sheet.
                iStart = 1
                iEnd = 70 - 35 + 1


                For nRow = 9 To 13
                    For nCol = 1 To 7
                        wCell(nRow, nCol).PutValue(getShow(iStart, iEnd))
                        wCell(nRow, nCol).SetStyle(style1)

                        iStart = iStart + 1
                        iEnd = iEnd + 1
                    Next
                Next

                ' Overwrites any earlier file; SaveToJpg and PrintCells reopen this path.
                Call wb.Save(sKeyFile & ".Xls")
                MakeExcelFile = True
            Catch ex As Exception
                Call smartOneLight.Tools.ShowErr(ex, "")
                Return False
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Builds one cell's text from two keys. Each number is zero-padded to two digits and matched
    ''' exactly against id, so an id stored as "1" rather than "01" is not found, and ids of 100 or
    ''' more stay unpadded. For iOne=3 and iTow=38, it looks up "03" and "38" and yields four lines:
    ''' other1 and (lsj) for 03, then other1 and (lsj) for 38. A missing first key contributes two
    ''' empty lines, so the second key's text still starts on the third line.
    ''' </summary>
    Private Function getShow(ByVal iOne As Integer, ByVal iTow As Integer) As String
        Dim nIndex As String = ""
        Dim Spno As String = ""
        Dim longmc As String = ""
        Dim Lsj As Decimal = 0@
        Dim dRow As DataRow() = Nothing
        If iOne < 10 Then
            nIndex = "0" & iOne.ToString
        Else
            nIndex = iOne.ToString
        End If
        If iTow < 10 Then
            Spno = "0" & iTow.ToString
        Else
            Spno = iTow.ToString
        End If


        longmc = ""


        dRow = Me.dTab.Select("id='" & nIndex.ToString & "'")
        If dRow.Length <= 0 Then
            longmc = vbCrLf
        Else
            longmc = dRow(0).Item("other1").ToString & vbCrLf & "(" & dRow(0).Item("lsj").ToString & ")"

        End If

        dRow = Me.dTab.Select("id='" & Spno.ToString & "'")
        longmc = longmc & vbCrLf
        If dRow.Length <= 0 Then
            longmc = longmc & vbCrLf
        Else
            longmc = longmc & dRow(0).Item("other1").ToString & vbCrLf & "(" & dRow(0).Item("lsj").ToString & ")"

        End If

        getShow = longmc
    End Function

    ''' <summary>
    ''' Renders the first sheet of the saved .Xls as one JPEG image next to it, with all content on
    ''' a single page. The .Xls must already exist, which the caller ensures by running
    ''' MakeExcelFile first. Errors are shown and return False.
    ''' </summary>
    Private Function SaveToJpg() As Boolean
        Dim oRun As New smartOneLight.running
        Try
            oRun.Text = "正在生成图片..."
            oRun.Show()
            Application.DoEvents()
            Dim srcWorkbook = New Aspose.Cells.Workbook(sKeyFile & ".Xls")
            Dim srcWorksheet = srcWorkbook.Worksheets(0)

            ' Create ImageOrPrintOptions object
            Dim imgOptions As ImageOrPrintOptions = New ImageOrPrintOptions()

            ' Specify the image format
            imgOptions.ImageFormat = System.Drawing.Imaging.ImageFormat.Jpeg

            ' It's critcial to set the OnePagePerSheet option 
            'of the ImageOrPrintOptions object to true.
            ' Otherwise only the content that fits into the page 
            'will be converted.
            imgOptions.OnePagePerSheet = True
            Dim sr As New SheetRender(srcWorksheet, imgOptions)

            ' Render the worksheet to bitmap
            Dim b As Bitmap = sr.ToImage(0)

            ' Save the bitmap to file in Jpeg format
            b.Save(sKeyFile & ".jpg")
            Return True
        Catch ex As Exception
            Call smartOneLight.Tools.ShowErr(ex, "")
            Return False
        Finally
            Call oRun.Dispose()
        End Try

    End Function


    ''' <summary>
    ''' Cancel does nothing. OK takes the chosen printer name, and any other result leaves the name
    ''' empty. The sheet is then rebuilt, reopened from disk and sent to the printer with the
    ''' default page range.
    ''' </summary>
    Private Function PrintCells() As Boolean

        Dim isPrintRet As DialogResult

        Dim pd As New System.Windows.Forms.PrintDialog()
        pd.AllowSomePages = False
        pd.AllowPrintToFile = False
        pd.AllowCurrentPage = False
        pd.UseEXDialog = True

        Dim bPrint As Boolean
        Dim sPrinterName As String = ""
        isPrintRet = pd.ShowDialog

        If isPrintRet = Windows.Forms.DialogResult.Cancel Then
        Else
            If isPrintRet = Windows.Forms.DialogResult.OK Then
                sPrinterName = pd.PrinterSettings.PrinterName
            End If
            Call MakeExcelFile()
            Dim srcWorkbook = New Aspose.Cells.Workbook(sKeyFile & ".Xls")
            Dim srcWorksheet = srcWorkbook.Worksheets(0)

            Dim imgOptions As ImageOrPrintOptions = New ImageOrPrintOptions()
            '打印的范围
            imgOptions.PrintingPage = PrintingPageType.Default
            Dim sr As New SheetRender(srcWorksheet, imgOptions)
            sr.ToPrinter(sPrinterName)
        End If
        Return bPrint
    End Function
    ''' <summary>
    ''' Converts millimetres to pixels at 96 per inch (96 / 25.4); for example, 10 mm gives 37.795,
    ''' which CInt rounds to 38.
    ''' </summary>
    Public Function mmToP(ByVal nMM As Single) As Integer
        Return CInt(nMM * 3.7795275590551185)
    End Function

    Private Sub butt_SaveExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butt_SaveExcel.Click

        If MakeExcelFile() = True Then
            MsgBox("已经保存到" & sKeyFile & ".Xls 请拷贝使用")
        End If
    End Sub

    Private Sub butt_SaveJPG_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butt_SaveJPG.Click
        ' The JPEG is rendered from the .Xls, so it is only attempted after that file is written.
        If MakeExcelFile() = True Then
            If SaveToJpg() = True Then
                MsgBox("已经保存到" & sKeyFile & ".jpg 请拷贝使用")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reruns the full load, rewiring the handlers and querying the data again.
    ''' </summary>
    Private Sub butt_Refresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butt_Refresh.Click
        Call InitData()
    End Sub
End Class
