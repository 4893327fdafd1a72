' Runs a touch-screen ordering panel with three button areas: category buttons named Sp0.. in
' p_TouchGroup, page tabs named Page0.. in p_SpPage, and item buttons named St0.. in p_SpList.
' GetData runs the three queries that MakeTGBI builds and fills dTab with categories, dTab2 with
' items and dPageTab with page-tab labels; InitData then lays the categories out page by page.
' Clicking a category runs InitData2, which labels the page tabs and selects one so that
' ShowItems2 fills the item grid; clicking an item sends its code to the sale box or raises
' ClickSale. Each row's RowIndex text has the form "PP--SS", where the first two characters give
' the page and characters 5-6 give the button slot. rememberOld and GotoPage let a reload return
' to the same category page, category and item page, and a timer keeps the quantity buttons in
' step with the current sale quantity.
Imports System.Data
Imports TouchPro
Imports smartOneLight
Imports XsClass
Imports MicrocodeShared.MicrocodeStrIoClass
Imports System.Threading
Imports System.Drawing.Color
Imports System.Windows.Forms.Control
Imports System.Windows.Forms.Form
Imports System
Imports System.Object
Imports System.Windows.Forms.UserControl
Imports System.Windows.Forms
Imports System.Drawing

Public Class touch_SpList
    ''' <summary>
    ''' Numeric entry form for the "other quantity" button; one instance is reused, which is why its
    ''' handlers are removed before they are added again.
    ''' </summary>
    Dim frm_SN As New frm_ShowNumControl
    Public labM As TextBox = Nothing

    Dim FlSelect As Integer = 0   '记录大分类第几页在上方

    Dim sSeekBz As String = "@TGBIG"

    ''' <summary>
    ''' ClickSale is raised only by SendSale, and only when oTextBox is Nothing.
    ''' </summary>
    Public Event ClickSale(ByVal nSl As Decimal, ByVal sSpno As String)
    Public Event SetXssl(ByVal nSl As Decimal)
    Public Event E_XsslChanged(ByVal nSl As Decimal)

    ''' <summary>
    ''' The old* fields hold the snapshot that rememberOld takes and GotoPage(True) restores;
    ''' NowFLPage is the category page that holds the checked category.
    ''' </summary>
    Public oldFLPage As Integer = 0, NowFLPage As Integer = 0
    Public oldFlIndex As Integer = 0, oldSpPage As Integer = 0
    ''' <summary>
    ''' Slot number of the checked category button (7 for Sp7); setChecked uses it to check that
    ''' button again when paging returns to NowFLPage.
    ''' </summary>
    Dim NowFlCheck As Integer = 0

    ''' <summary>
    ''' 分类标志
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property GroupBz() As String
        Get
            Return _GroupBz
        End Get
        Set(ByVal value As String)
            _GroupBz = value
            ' Keeping sSeekBz in step means a new GroupBz takes effect in PageFz2 even before
            ' MakeTGBI runs again.
            sSeekBz = _GroupBz
        End Set
    End Property

    ''' <summary>
    ''' Must run while the wanted category and page tab are still checked, because the item page is
    ''' read from the checked tab.
    ''' </summary>
    Public Sub rememberOld()
        oldFLPage = NowFLPage
        oldFlIndex = NowFlCheck
        oldSpPage = getCheckSpPage()
    End Sub

    Private Sub ClearOld()
        oldFLPage = 0
        oldFlIndex = 0
        oldSpPage = 0
    End Sub

    ''' <summary>
    ''' Order matters: the data is reloaded, the item buttons and page tabs are cleared, and then
    ''' categories are drawn on the remembered page; FindFirstFl clicks the remembered category, and
    ''' that click goes through InitData2 and FindFirstPage to reselect oldSpPage.
    ''' </summary>
    Public Sub GotoPage(ByVal dIsGotoOld As Boolean)
        Try
            If dIsGotoOld = False Then ClearOld()
            GetData()
            HideAllItem2()
            hideAllPage()
            InitData(oldFLPage)
            ' InitData has already recomputed GroupMaxPage through PageFz, so this check uses the
            ' new data; for example, a remembered page 3 with only pages 0-1 now present falls
            ' back to page 0.
            If oldFLPage > GroupMaxPage Then
                oldFLPage = 0
                ShowItems(dTab, 0)
            End If
            ' Selects a category only if the button at oldFlIndex is visible on the page now
            ' shown; otherwise no category is selected and the item grid stays empty.
            FindFirstFl()
            If oldFLPage <= GroupMaxPage Then
                GroupNowPage = oldFLPage
            End If
            NowFLPage = GroupNowPage
        Catch ex As Exception
            ShowErr(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the number taken from the name of the visible, checked page tab ("Page3" gives 3),
    ''' with the text removed by ReplaceExp and read by Val; returns 0 when no tab is checked.
    ''' </summary>
    Private Function getCheckSpPage() As Integer
        getCheckSpPage = 0
        For Each oControl As Control In p_SpPage.Controls
            If oControl.GetType Is GetType(Sp_Touch_Item) Then
                If oControl.Visible = True Then
                    If CType(oControl, Sp_Touch_Item).isChecked = True Then
                        getCheckSpPage = Val(ReplaceExp(oControl.Name, "Page", ""))
                        Exit For
                    End If
                End If
            End If
        Next
    End Function

    ''' <summary>
    ''' Works the same way for category buttons: only visible controls whose names start with "Sp"
    ''' are considered, and "Sp7" gives 7; returns 0 when none is checked.
    ''' </summary>
    Private Function getCheckFl() As Integer
        getCheckFl = 0
        For Each oControl As Control In p_TouchGroup.Controls
            If oControl.GetType Is GetType(Sp_Touch_Item) Then
                If oControl.Visible = True Then
                    If UCase(Mid(oControl.Name, 1, 2)) = "SP" Then
                        If (CType(oControl, Sp_Touch_Item).isChecked = True) Then
                            getCheckFl = Val(ReplaceExp(oControl.Name, "Sp", ""))
                            Exit For
                        End If
                    End If
                End If
            End If
        Next
    End Function

    ''' <summary>
    ''' Setting this unchecks every page tab and then checks tab Page{value}; if no tab has that
    ''' name, none stays checked.
    ''' </summary>
    Public Property MxNowPage() As Integer
        Get
            Return _MxNowPage
        End Get
        Set(ByVal value As Integer)
            _MxNowPage = value
            clearIsChecked2()
            Dim ofind As Sp_Touch_Item = FindPage(value)
            If ofind Is Nothing Then Exit Property
            ofind.isChecked = True
        End Set
    End Property

    ''' <summary>
    ''' Setting this hides every page tab and then shows Page0 to Page{value} inclusive, so a value
    ''' of 0 still shows Page0.
    ''' </summary>
    Public Property MxMaxPage() As Integer
        Get
            Return _MxMaxPage
        End Get
        Set(ByVal value As Integer)
            _MxMaxPage = value
            hideAllPage()
            showPage()
        End Set
    End Property

    Private Sub showPage()
        For i As Integer = 0 To MxMaxPage
            Dim ofind As Sp_Touch_Item = FindPage(i)
            If ofind Is Nothing Then Continue For
            ofind.Visible = True
        Next
    End Sub
    Private Sub hideAllPage()
        For Each oItem As Control In p_SpPage.Controls
            If oItem.GetType Is GetType(Sp_Touch_Item) Then
                oItem.Visible = False
            End If
        Next
    End Sub
    Private Function FindPage(ByVal sPageIndex As Integer) As Sp_Touch_Item
        ' Searches only the direct children of p_SpPage for an exact name; it returns Nothing both
        ' when no control matches and when the match is not an Sp_Touch_Item.
        Dim aFind() As Control = p_SpPage.Controls.Find("Page" & sPageIndex.ToString, False)
        If aFind.Length <= 0 Then Return Nothing
        If aFind(0).GetType Is GetType(Sp_Touch_Item) Then
            Return CType(aFind(0), Sp_Touch_Item)
        End If
        Return Nothing
    End Function

    Private _MxNowPage As Integer = 0
    Private _MxMaxPage As Integer = 0


    ''' <summary>
    ''' 分类大页码
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property GroupMaxPage() As Integer
        Get
            Return _GroupMaxPage
        End Get
        Set(ByVal value As Integer)
            ' Lp shows one-based "current/total(rows)"; for example, GroupNowPage 0, GroupMaxPage
            ' 2 and 45 category rows give "1/3(45)".
            _GroupMaxPage = value
            Dim rCount As Integer = 0
            If Not dTab Is Nothing Then rCount = dTab.Rows.Count.ToString
            Lp.Text = (GroupNowPage + 1).ToString & "/" & (GroupMaxPage + 1).ToString & "(" & rCount.ToString & ")"
        End Set
    End Property

    ''' <summary>
    ''' 分类当前页码
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property GroupNowPage() As Integer
        Get
            Return _GroupNowPage
        End Get
        Set(ByVal value As Integer)
            ' Refreshes the same Lp text as the GroupMaxPage setter, so the label is correct
            ' whichever of the two is set last.
            _GroupNowPage = value
            Dim rCount As Integer = 0
            If Not dTab Is Nothing Then rCount = dTab.Rows.Count.ToString
            Lp.Text = (GroupNowPage + 1).ToString & "/" & (GroupMaxPage + 1).ToString & "(" & rCount.ToString & ")"
        End Set
    End Property

    ''' <summary>
    ''' Number of button slots per page; the category grid and the item grid both use GroupmaxCount
    ''' for their loops and row limits.
    ''' </summary>
    Private GroupmaxCount As Integer = 21, MxMaxCount As Integer = 21 '每一页内的最大数
    ''' <summary>
    ''' Number of items under the category last opened, set in showPageOne2.
    ''' </summary>
    Private MxCount As Integer = 0

    Private _GroupBz As String = "@TGBIG"
    Private MxId As String = ""

    Private _GroupMaxPage, _GroupNowPage As Integer '多少页,当前页
    Private dTouch As New TouchProG 'true 设置分组xsbz 
    ''' <summary>
    ''' dTab holds category rows, dTab2 item rows, dPageTab page-tab label rows, and dTab3 the
    ''' sub-item rows that getSonSp reads.
    ''' </summary>
    Private dPageTab, dTab, dTab2, dTab3 As DataTable
    Private dTab2Rows() As DataRow
    Private dTouch2 As New TouchProG
    Public Sc As String = ""
    Dim nLevel As Int16 = 1
    Public Kpro As ProcInfoClass.ProcInfo = Nothing
    ''' <summary>
    ''' When set, SendSale types item codes into this box and presses Enter; when Nothing, it raises
    ''' ClickSale instead.
    ''' </summary>
    Public oTextBox As TextBox = Nothing
    '外部返回DataTable
    Public Function setDatatableV2(ByVal dQTab As DataTable, ByVal dQTab2 As DataTable, ByVal dQTab3 As DataTable) As Boolean
        ' Each table held before is cleared and disposed before the new ones are taken; passing
        ' Nothing for dQTab3, as GetData does, leaves getSonSp returning "". Returns False after
        ' logging if anything throws.
        Try
            If Not dTab Is Nothing Then
                dTab.Clear()
                dTab.Dispose()
                dTab = Nothing
            End If
            If Not dTab2 Is Nothing Then
                dTab2.Clear()
                dTab2.Dispose()
                dTab2 = Nothing
            End If
            If Not dTab3 Is Nothing Then
                dTab3.Clear()
                dTab3.Dispose()
                dTab3 = Nothing
            End If
            dTab = dQTab
            dTab2 = dQTab2
            dTab3 = dQTab3
            Return True
        Catch ex As Exception
            XsSetInfo.WriteError(ex)
            Return False
        End Try
    End Function

    Public Sub InitData(ByVal sShowFirstPage As Integer)
        Try
            ' All four page counters are reset first, so their setters refresh Lp and the page
            ' tabs before the new layout is drawn.
            nLevel = 1
            GroupMaxPage = 0
            GroupNowPage = 0
            MxMaxPage = 0
            MxNowPage = 0
            ' Addevent removes and then adds SpClick on every item button, so repeated InitData
            ' calls never attach the handler twice.
            Addevent()
            ' Rows without a "--" position must get one before PageFz computes the last page,
            ' because PageFz reads the highest RowIndex.
            showPageOne(dTab)
            PageFz(dTab)
            ShowItems(dTab, sShowFirstPage)
        Catch ex As Exception
            XsSetInfo.WriteError(ex)
            ShowErr(ex)
        End Try
    End Sub

    Private Sub Addevent()
        For Each onc1 As Control In p_SpList.Controls
            If onc1.GetType Is GetType(Sp_Touch_Item) Then
                RemoveHandler CType(onc1, Sp_Touch_Item).MouseUpOver, AddressOf SpClick
                AddHandler CType(onc1, Sp_Touch_Item).MouseUpOver, AddressOf SpClick
            End If
        Next
    End Sub

    ''' <summary>
    ''' Finds the first free "PP--SS" position among the children of sId, trying pages 00-99 and
    ''' slots 00 to GroupmaxCount-1 in order; for example, if "00--00" and "00--01" are taken, it
    ''' returns "00--02". Returns "" when every position is used.
    ''' </summary>
    Private Function checkRowIndexInTable2(ByVal dTab As DataTable, ByVal sId As String) As String
        Dim sRowIndex As String = "00", ssubRowindex As String = "00"
        Dim oRows() As DataRow
        For i = 0 To 99
            sRowIndex = GetS.AutoBh(i.ToString, "0", 2)
            For j As Integer = 0 To GroupmaxCount - 1
                ssubRowindex = GetS.AutoBh(j.ToString, "0", 2)
                oRows = dTab.Select("parentid='" & sId & "' and RowIndex='" & sRowIndex & "--" & ssubRowindex & "'")
                If oRows.Length <= 0 Then
                    Return sRowIndex & "--" & ssubRowindex
                End If
            Next
        Next

        Return ""
    End Function

    ''' <summary>
    ''' 检查是否有没用的行
    ''' </summary>
    ''' <param name="dTab"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function checkRowIndexInTable(ByVal dTab As DataTable) As String
        ' Does the same search as checkRowIndexInTable2 across the whole table with no parent
        ' filter, so it is used for the category rows.
        Dim sRowIndex As String = "00", ssubRowindex As String = "00"
        Dim oRows() As DataRow
        For i = 0 To 99
            sRowIndex = GetS.AutoBh(i.ToString, "0", 2)
            For j As Integer = 0 To GroupmaxCount - 1
                ssubRowindex = GetS.AutoBh(j.ToString, "0", 2)
                oRows = dTab.Select("RowIndex='" & sRowIndex & "--" & ssubRowindex & "'")
                If oRows.Length <= 0 Then
                    Return sRowIndex & "--" & ssubRowindex
                End If
            Next
        Next

        Return ""
    End Function

    Private Sub PageFz(ByVal dTab As DataTable)
        If dTab Is Nothing Then Exit Sub
        Dim sPageMax As String = ""
        ' Gives the highest RowIndex; because positions are written with fixed width, text order
        ' matches page order, and "02--15" gives page 2.
        sPageMax = dTab.Compute("max(rowindex)", "").ToString

        ' A maximum with no "--", including the empty result from an empty table, is treated as
        ' page 0.
        If sPageMax.Contains("--") = False Then
            sPageMax = "00"
        Else
            sPageMax = Mid(sPageMax, 1, 2)
        End If
        If sPageMax.Trim = "" Then sPageMax = "00"
        GroupMaxPage = Val(sPageMax)
    End Sub
    ''' <summary>
    ''' Clears each category button, and a Nothing Tag makes FLClick ignore the button until
    ''' ShowItems fills it again.
    ''' </summary>
    Private Sub HideAllItem()
        For i As Integer = 0 To GroupmaxCount - 1
            Dim aFind() As Control = p_TouchGroup.Controls.Find("Sp" + i.ToString, False)
            If aFind.Length > 0 Then
                aFind(0).Tag = Nothing
                aFind(0).Visible = False
                aFind(0).Enabled = False
                aFind(0).Text = "--"
            End If
        Next
    End Sub
    ''' <summary>
    ''' Does the same for the item buttons St0..; SpClick reads the Tag, so cleared buttons are also
    ''' disabled.
    ''' </summary>
    Private Sub HideAllItem2()
        For i = 0 To GroupmaxCount - 1
            Dim aFind() As Control = p_SpList.Controls.Find("St" + i.ToString, False)
            If aFind.Length > 0 Then
                aFind(0).Tag = Nothing
                aFind(0).Visible = False
                aFind(0).Enabled = False
                aFind(0).Text = "--"
            End If
        Next
    End Sub
    ''' <summary>
    ''' Colours each category button by whether it has a Tag: dark and disabled when empty, green
    ''' and enabled when filled.
    ''' </summary>
    Private Sub setAllItemColor()
        For i As Integer = 0 To GroupmaxCount - 1
            Dim aFind() As Control = p_TouchGroup.Controls.Find("Sp" + i.ToString, False)
            If aFind.Length > 0 Then
                If aFind(0).Tag Is Nothing Then
                    aFind(0).Enabled = False
                    aFind(0).BackColor = Color.FromArgb(0, 40, 0)
                Else
                    aFind(0).Enabled = True
                    aFind(0).BackColor = Color.Green
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Shows one page of categories: rows whose RowIndex begins with the two-character page number
    ''' are placed on the button named by characters 5-6, so "01--07" on page 1 goes to Sp7.
    ''' </summary>
    Private Sub ShowItems(ByVal dTab As DataTable, ByVal nPageIndex As Integer)
        If dTab Is Nothing Then Exit Sub
        Dim sRowIndex As String = GetS.AutoBh(nPageIndex.ToString, "0", 2)
        Dim nCount As Integer = 0, nRowIndex As Integer = 0
        Dim sSeek As String = ""
        Dim oRow() As DataRow
        Try
            sSeek = "substring(RowIndex, 1, 2)='" & sRowIndex & "'"
            HideAllItem()
            oRow = dTab.Select(sSeek)
            For Each oitem As DataRow In oRow
                nRowIndex = Val(Mid(oitem("RowIndex").ToString, 5, 2))

                Dim aFind() As Control = p_TouchGroup.Controls.Find("Sp" & nRowIndex.ToString, False)
                If aFind.Length > 0 Then
                    CType(aFind(0), Sp_Touch_Item).showtext = "[" + oitem("id") + "]" + vbCrLf + oitem("mc")
                    ' Tag stores "id,meid"; FLClick splits it on the comma and opens the category
                    ' with the id part.
                    aFind(0).Tag = oitem("ID") + "," + oitem("meid")
                    aFind(0).Enabled = True
                    aFind(0).Visible = True
                    CType(aFind(0), Sp_Touch_Item).drawColor = getBackColor(oitem("other1").ToString)
                    aFind(0).ForeColor = getForeColor(oitem("other1").ToString)
                End If
                ' Stops after GroupmaxCount rows so that no more than one page of rows is
                ' processed.
                If nCount = GroupmaxCount - 1 Then Exit For
                nCount += 1
            Next
        Catch ex As Exception
            ShowErr(ex)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' other1 holds "r,g,b;r,g,b": the first part is the background and the second the text colour,
    ''' so "255,0,0;255,255,255" gives red on white. Text without ";" or values that FromArgb
    ''' rejects fall back to Green.
    ''' </summary>
    Function getBackColor(ByVal colorstring As String) As Drawing.Color
        If colorstring.Trim = "" Then Return Drawing.Color.Green
        If colorstring.Split(";").Length <= 1 Then Return Drawing.Color.Green
        Try
            Dim strArray() As String = colorstring.Split(";")(0).Split(",")
            Return Color.FromArgb(Val(strArray(0)), Val(strArray(1)), Val(strArray(2)))
        Catch ex As Exception
            Return Drawing.Color.Green
        End Try
    End Function

    ''' <summary>
    ''' Reads the part after ";" in the same format and falls back to White on missing or bad input.
    ''' </summary>
    Function getForeColor(ByVal colorstring As String) As Drawing.Color
        If colorstring.Trim = "" Then Return Drawing.Color.White
        If colorstring.Split(";").Length <= 1 Then Return Drawing.Color.White
        Try
            Dim strArray() As String = colorstring.Split(";")(1).Split(",")
            Return Color.FromArgb(Val(strArray(0)), Val(strArray(1)), Val(strArray(2)))
        Catch ex As Exception
            Return Drawing.Color.White
        End Try
    End Function

    ''' <summary>
    ''' Each category row without a "--" position is given the first free one; since Select sees the
    ''' values already changed, two unplaced rows get different slots. AcceptChanges then commits
    ''' the new positions.
    ''' </summary>
    Private Sub showPageOne(ByVal dTab As DataTable)
        If dTab Is Nothing Then Exit Sub
        Dim sTag As String = ""
        For Each oRow As DataRow In dTab.Rows
            sTag = oRow("RowIndex")
            If sTag.Contains("--") = False Then
                sTag = checkRowIndexInTable(dTab)
                If sTag <> "" Then oRow("rowIndex") = sTag
            End If
        Next
        dTab.AcceptChanges()
    End Sub

    Private Sub ShowData()
        If dTab Is Nothing Then Exit Sub

        dTouch.ShowData(dTab)
        ' Lp here uses the paging of dTouch instead of GroupNowPage and GroupMaxPage.
        Lp.Text = dTouch.NowPage.ToString & "/" & dTouch.AllPage.ToString & "(" & dTab.Rows.Count.ToString & ")"
    End Sub

    Private Sub ItemShow(ByVal oRow As DataRow, ByVal Showmode As TouchProG.ItemShowMode, ByVal DataIndex As Integer, ByVal ItemIndex As Integer)
        Dim ostep As Control = p_TouchGroup.Controls("Sp" & ItemIndex.ToString)
        ' Showmode 0 fills and shows the button; any other mode only hides it.
        If Showmode = 0 Then
            ostep.Visible = True
            ostep.Text = "[" + oRow("id") + "]" + vbCrLf + oRow("mc")
            ostep.Tag = oRow("ID") + "," + oRow("meid")
        Else
            ostep.Visible = False
        End If
    End Sub

    Private Sub InitData2(ByVal sId As String)
        If dTab2 Is Nothing Then Exit Sub
        MxMaxPage = 0
        MxNowPage = 0
        ' PageClick exits while p_SpPage.Tag is Nothing, so the category id must be stored before
        ' FindFirstPage clicks a tab.
        p_SpPage.Tag = sId
        showPageOne2(sId)
        ' PageFz2 hides every tab again and shows only the labelled ones, overriding the Page0
        ' that MxMaxPage = 0 just showed; a category with no page rows shows no tabs and therefore
        ' no items.
        PageFz2(sId)
        FindFirstPage()
    End Sub

    ''' <summary>
    ''' Works like showPageOne but only on the item rows of category sId, and records their count in
    ''' MxCount.
    ''' </summary>
    Private Function showPageOne2(ByVal sId As String) As DataRow()
        Dim sTag As String = ""
        Dim oRow() As DataRow = dTab2.Select("Parentid='" & sId & "'")
        MxCount = oRow.Length
        For Each oitem As DataRow In oRow
            sTag = oitem("RowIndex")
            If sTag.Contains("--") = False Then
                sTag = checkRowIndexInTable2(dTab2, sId)
                If sTag <> "" Then oitem("rowIndex") = sTag
            End If
        Next
        dTab2.AcceptChanges()
        Return oRow
    End Function

    ''' <summary>
    ''' 将SpGroupMx内spno='page',PageGroup提取各page内的group 维数
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PageFz2(ByVal sId As String)
        ' Each page row found for the category gives its RowIndex as the tab number, other2 as the
        ' caption and other1 as the colours; with any marker other than "@TGBIG" the fixed
        ' "@TGBIG_MASTER_P" rows are read instead.
        Dim nPageIndex As Integer, nPid As String
        Dim aRows() As DataRow
        Dim oPageItem As Sp_Touch_Item
        If UCase(sSeekBz) = "@TGBIG" Then
            aRows = dPageTab.Select("spno='PAGE' and ParentBz='" & sSeekBz & "' And ParentId='" & sId & "'")
        Else
            aRows = dPageTab.Select("spno='PAGE' and ParentBz='@TGBIG_MASTER_P' And ParentId='" + sId + "'")
        End If
        nPageIndex = 0
        nPid = ""
        hideAllPage()
        For Each oRow As DataRow In aRows
            nPageIndex = Val(oRow("RowIndex").ToString)
            nPid = oRow("other2").ToString
            oPageItem = FindPage(nPageIndex)
            If Not oPageItem Is Nothing Then
                oPageItem.showtext = nPid
                oPageItem.drawColor = getBackColor(oRow("other1").ToString)
                oPageItem.ForeColor = getForeColor(oRow("other1").ToString)
                oPageItem.Visible = True
            End If
        Next
    End Sub
    ''' <summary>
    ''' Shows one page of the items under sId, placed by RowIndex in the same way as ShowItems, with
    ''' the price from lsj added to the caption.
    ''' </summary>
    Private Sub ShowItems2(ByVal dTab As DataTable, ByVal sId As String, ByVal nPageIndex As Integer)
        Dim sRowIndex As String = GetS.AutoBh(nPageIndex.ToString, "0", 2)
        Dim nCount As Integer = 0, nRowIndex As Integer = 0
        Dim sSeek As String = ""
        Dim oRow() As DataRow
        Try
            sSeek = "parentid='" & sId & "' and substring(RowIndex, 1, 2)='" & sRowIndex & "'"
            HideAllItem2()
            oRow = dTab.Select(sSeek)
            For Each oitem As DataRow In oRow
                nRowIndex = Val(Mid(oitem("RowIndex").ToString, 5, 2))

                Dim aFind() As Control = p_SpList.Controls.Find("St" & nRowIndex.ToString, False)
                If aFind.Length > 0 Then
                    CType(aFind(0), Sp_Touch_Item).showtext = "[" + oitem("id") + "]" + vbCrLf + oitem("mc") + vbCrLf + "【" + oitem("lsj").ToString + "元】"
                    aFind(0).Tag = oitem("ID") + "," + oitem("meid")
                    ' SK holds the item code that SpClick sends, and parentid holds the category
                    ' id, whose "**" marks a scan entry.
                    CType(aFind(0), Sp_Touch_Item).SK = oitem("id").ToString
                    CType(aFind(0), Sp_Touch_Item).parentid = sId
                    aFind(0).Enabled = True
                    aFind(0).Visible = True
                    CType(aFind(0), Sp_Touch_Item).drawColor = getBackColor(oitem("other1").ToString)
                    aFind(0).ForeColor = getForeColor(oitem("other1").ToString)
                End If
                If nCount = GroupmaxCount - 1 Then Exit For
                nCount += 1
            Next
        Catch ex As Exception
            ShowErr(ex)
        Finally
        End Try
    End Sub

    Private Sub clearIsChecked()
        For Each oControl As Control In p_TouchGroup.Controls
            If oControl.GetType Is GetType(Sp_Touch_Item) Then
                CType(oControl, Sp_Touch_Item).isChecked = False
            End If
        Next
    End Sub

    Private Sub clearIsChecked2()
        For Each oControl As Control In p_SpPage.Controls
            If oControl.GetType Is GetType(Sp_Touch_Item) Then
                CType(oControl, Sp_Touch_Item).isChecked = False
            End If
        Next
    End Sub
    Private Sub clearIsChecked3()
        For Each oControl As Control In p_SpList.Controls
            If oControl.GetType Is GetType(Sp_Touch_Item) Then
                CType(oControl, Sp_Touch_Item).isChecked = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only Sp0-Sp9 are wired here; ClearOld makes a manual click open item page 0 first instead of
    ''' a remembered page.
    ''' </summary>
    Private Sub Sp0_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles Sp0.MouseUpOver, Sp1.MouseUpOver, Sp2.MouseUpOver, Sp3.MouseUpOver, Sp4.MouseUpOver, Sp5.MouseUpOver, Sp6.MouseUpOver, Sp7.MouseUpOver, Sp8.MouseUpOver, Sp9.MouseUpOver
        ClearOld()
        HideAllItem2()
        FLClick(oItem)
    End Sub

    Private Sub FLClick(ByVal oItem As Sp_Touch_Item)
        Dim spid As String, meid As String
        If oItem Is Nothing Then Exit Sub
        If oItem.Tag Is Nothing Then Exit Sub
        ' Tag is "id,meid"; a Tag without a comma would make the index 1 throw, and the Tag comes
        ' from ShowItems, which always writes a comma.
        spid = oItem.Tag.ToString.Split(",")(0)
        meid = oItem.Tag.ToString.Split(",")(1)
        clearIsChecked()
        oItem.isChecked = True
        InitData2(spid)
        ' Records the slot and the current category page so that setChecked can check this button
        ' again after paging away and back.
        NowFlCheck = Val(ReplaceExp(oItem.Name, "Sp", ""))
        NowFLPage = GroupNowPage
    End Sub

    '给点单用的
    Private Sub SpClick(ByVal oItem As Sp_Touch_Item)
        ' The code sent is SK, not the first part of the Tag, and meid is passed on so that
        ' getSonSp can find sub-items; a parent id containing "**" adds the "P" scan flag.
        Dim sKey As String = oItem.Tag.ToString, sSpno As String, meid As String
        sSpno = sKey.Split(",")(0)
        meid = sKey.Split(",")(1)
        Dim sPScan As String = ""
        If oItem.parentid.Contains("**") Then sPScan = "P"
        SendSale(1, oItem.SK, meid, sPScan)
    End Sub

    ''' <summary>
    ''' Without a target box the event is raised with a fixed quantity of 1. With a box: a plain
    ''' item is written (as "P:code" when flagged) and Enter is sent, while an item with sub-items
    ''' sends each sub-code followed by Enter as keystrokes, with a 50 ms pause before each.
    ''' </summary>
    Private Sub SendSale(ByVal nSl As Decimal, ByVal sText As String, ByVal sPid As String, ByVal sScanBz As String)
        If oTextBox Is Nothing Then
            RaiseEvent ClickSale(1, sText)
        Else
            oTextBox.Focus()
            Dim osMz As String = ""
            osMz = getSonSp(sPid)
            If osMz = "" Then 'xs
                oTextBox.Focus()
                If Not sScanBz.Trim = "" Then
                    oTextBox.Text = sScanBz & ":" & sText
                Else
                    oTextBox.Text = sText
                End If
                Threading.Thread.Sleep(50)
                SendKeys.SendWait("{enter}")
            Else 'group
                For Each osMzItem As String In osMz.Split(",")
                    If Not osMzItem.Trim = "" Then
                        Threading.Thread.Sleep(50)
                        SendKeys.SendWait(osMzItem & "{enter}")
                    End If
                Next
            End If
            ' Focus returns to this control once the keystrokes have been sent to the sale box.
            Me.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Joins the spno of every dTab3 row whose pid matches, each followed by a comma; for example,
    ''' rows A1 and B2 give "A1,B2,", and SendSale skips the empty last entry.
    ''' </summary>
    Private Function getSonSp(ByVal sPid As String) As String
        If dTab3 Is Nothing Then Return ""
        If dTab3.Rows.Count <= 0 Then Return ""
        Dim arows() As DataRow = dTab3.Select(" pid='" & sPid & "'")
        If arows.Length <= 0 Then Return ""
        Dim ReturnString As String = ""
        For Each oitem As DataRow In arows
            ReturnString += oitem("spno") + ","
        Next
        Return ReturnString
    End Function

    Private Sub labNextPage_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles labNextPage.MouseUpOver
        ' Paging stops at GroupMaxPage; after moving, setChecked checks the selected category
        ' again only if it lies on the page now shown.
        If GroupNowPage >= GroupMaxPage Then Exit Sub
        clearIsChecked()
        GroupNowPage = GroupNowPage + 1
        ShowItems(dTab, GroupNowPage)
        setChecked()
    End Sub


    Private Sub setChecked()
        Dim aFind() As Control = Nothing
        ' A category chosen on another page stays unchecked here because NowFLPage differs from
        ' GroupNowPage.
        If NowFLPage = GroupNowPage Then
            aFind = p_TouchGroup.Controls.Find("Sp" + NowFlCheck.ToString, False)
            If aFind.Length <= 0 Then Exit Sub
            If aFind(0).Visible = True Then
                CType(aFind(0), Sp_Touch_Item).isChecked = True
            End If
        End If
    End Sub

    Private Sub labPrevPage_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles labPrevPage.MouseUpOver
        ' Paging stops at page 0 in the same way.
        If GroupNowPage <= 0 Then Exit Sub
        clearIsChecked()
        GroupNowPage = GroupNowPage - 1
        ShowItems(dTab, GroupNowPage)
        setChecked()
    End Sub
    Private Sub MakeTGBI(ByRef sSql1 As String, ByRef sSql2 As String, ByRef sSql3 As String)
        Dim dTemp As DataTable = Nothing, sId As String = ""
        sSeekBz = GroupBz
        Try
            dTemp = PublicDim.Acc.GetDataTable("select id,other1 from spgroup where bz='@TGBIG_Master'", "Table")
            If checkDataTableHaveRows(dTemp) > 0 Then
                For Each oTempRow As DataRow In dTemp.Rows
                    If oTempRow("other1").ToString.Trim <> "" Then
                        If CheckScInList(oTempRow("other1").ToString(), PublicDim.XsUse.Sc) Then
                            sSeekBz = "@TGBIG_Master"
                            sId = oTempRow("id").ToString
                            Exit For
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            ShowErr(ex)
        Finally
            If Not dTemp Is Nothing Then dTemp.Dispose()
        End Try

        If UCase(sSeekBz) = "@TGBIG" Then
            sSql1 = "select id,mc,'@@' as meid,RowIndex,other1 from spgroup where bz='@TGBIG' order by spgroup.Rowindex "
            sSql2 = "SELECT spgroupmx.parentid,id as meid,spgroupmx.spno AS id, {table}.LongMc AS mc ,{table}.lsj,RowIndex,spgroupmx.other1 " & _
                        "FROM spgroupmx left join {table} on ({table}.spno=spgroupmx.spno)  WHERE (({table}.no1)='{0}') AND (({table}.SPNO)<>'PAGE') " & _
                        "AND ((spgroupmx.parentbz)='@TGBIG')  order by spgroupmx.Rowindex"

            ' {0} is filled with Sc before the {table} name is substituted.
            sSql2 = Replace(sSql2, "{0}", Replace(PublicDim.XsUse.Sc, "'", "''"))
            sSql3 = "Select id,RowIndex,other1,other2,spno,parentid,parentbz From SpGroupMx Where spno='PAGE' and ParentBz='@TGBIG' Order by SpGroupMx.rowIndex"
            If UCase(PublicDim.XsUse.Sc) = "ALL_" Then
                sSql1 = Replace(sSql1, "{table}", "zsp0")
                sSql2 = Replace(sSql2, "{table}", "zsp0")
            Else
                sSql1 = Replace(sSql1, "{table}", "sc0")
                sSql2 = Replace(sSql2, "{table}", "sc0")
            End If
        Else
            sSql1 = "select id,mc,'@@' as meid,RowIndex,other1 from spgroup where bz='@TGBIG_Master_P' and substr(id,1,<cut>)='{0}:'  order by spgroup.Rowindex "
            sSql1 = String.Format(sSql1, Replace(sId, "'", "''"))
            sSql2 = "SELECT spgroupmx.parentid,id as meid,spgroupmx.spno AS id, {table}.LongMc AS mc ,{table}.lsj,RowIndex,spgroupmx.other1 " _
                        & "FROM spgroupmx left join {table} on ({table}.spno=spgroupmx.spno)  WHERE (({table}.no1)='{0}') AND (({table}.SPNO)<>'PAGE') " _
                        & "AND (spgroupmx.parentbz='@TGBIG_MASTER_P') and (substr(parentid,1,<cut>)='{1}:')  order by spgroupmx.Rowindex"

            If UCase(PublicDim.XsUse.Sc) = "ALL_" Then
                sSql1 = Replace(sSql1, "{table}", "zsp0")
                sSql2 = Replace(sSql2, "{table}", "zsp0")
            Else
                sSql1 = Replace(sSql1, "{table}", "sc0")
                sSql2 = Replace(sSql2, "{table}", "sc0")
            End If
            sSql2 = String.Format(sSql2, Replace(PublicDim.XsUse.Sc, "'", "''"), Replace(sId, "'", "''"))
            sSql3 = "Select id,RowIndex,other1,other2,spno,parentid,parentbz From SpGroupMx Where spno='PAGE' and ParentBz='@TGBIG_MASTER_P' and substr(parentid,1,<cut>)='{0}:' Order by SpGroupMx.rowIndex"
            sSql3 = String.Format(sSql3, Replace(sId, "'", "''"))

            ' The <cut> length must equal the length of sId plus the colon for substr to match; it
            ' is 7 when sId is Sc followed by "_A" and 5 otherwise.
            If UCase(sId) = UCase(PublicDim.XsUse.Sc & "_A") Then
                sSql1 = Replace(sSql1, "<cut>", "7")
                sSql2 = Replace(sSql2, "<cut>", "7")
                sSql3 = Replace(sSql3, "<cut>", "7")
            Else
                sSql1 = Replace(sSql1, "<cut>", "5")
                sSql2 = Replace(sSql2, "<cut>", "5")
                sSql3 = Replace(sSql3, "<cut>", "5")
            End If

        End If

        ' For Sc "ALL_" all three queries are replaced here, whatever the branches above built,
        ' and are keyed on GroupBz instead of sId.
        If UCase(PublicDim.XsUse.Sc) = "ALL_" Then
            sSql1 = "select id,mc,'@@' as meid,RowIndex,other1 from spgroup where bz='{0}' order by spgroup.Rowindex "
            sSql2 = "SELECT spgroupmx.parentid,id as meid,spgroupmx.spno AS id, zsp0.LongMc AS mc ,zsp0.lsj,RowIndex,spgroupmx.other1 " _
                        & "FROM spgroupmx left join zsp0 on (zsp0.spno=spgroupmx.spno) " _
                        & "WHERE ((zsp0.no1)='{0}') AND ((zsp0.SPNO)<>'PAGE') AND ((spgroupmx.parentbz)='{1}') order by spgroupmx.Rowindex"
            sSql3 = "Select id,RowIndex,other1,other2,spno,parentid,parentbz From SpGroupMx Where spno='PAGE' and ParentBz='" & Replace(GroupBz, "'", "''") & "' Order by SpGroupMx.rowIndex"

            sSql1 = String.Format(sSql1, Replace(GroupBz, "'", "''"))
            sSql2 = String.Format(sSql2, Replace(PublicDim.XsUse.Sc, "'", "''"), Replace(GroupBz, "'", "''"))
        End If
    End Sub

    Public Sub GetData()
        ' Without a database object nothing is loaded and the tables held before stay in place.
        If PublicDim.Acc Is Nothing Then Exit Sub
        Dim sSql1 As String = "", sSql2 As String = "", sSql3 As String = ""
        Dim dQTouch As DataSet
        Try
            PublicDim.Acc.SetMode(IAccSqliteInterFace.E_SetMode.getDataInfo)

            MakeTGBI(sSql1, sSql2, sSql3)
            ' The three statements run in a single call, and their results come back in order as
            ' tables 0-2, matching sSql1-3.
            dQTouch = PublicDim.Acc.getDataSet(sSql1 & ";" & sSql2 & ";" & sSql3, {"SpGroup", "Spgroupmx", "PageGroup"})
            If Not dPageTab Is Nothing Then
                dPageTab.Clear()
                dPageTab.Dispose()
                dPageTab = Nothing
            End If
            dPageTab = dQTouch.Tables(2)
            ' dTab3 is set to Nothing here, so items have no sub-items after a reload.
            setDatatableV2(dQTouch.Tables(0), dQTouch.Tables(1), Nothing)
        Catch ex As Exception
            MsgBox("数据有问题，可能正在下载!")
            ShowErr(ex)
        End Try
    End Sub

    '第一小页的第一页
    Private Sub FindFirstPage()
        ' Checks and clicks the visible tab whose number equals oldSpPage; if there is none, it
        ' clicks the lowest-numbered visible tab, searching Page0 up to the count of controls in
        ' p_SpPage.
        Dim FirstPage As Integer
        Dim PageName As String = ""
        FirstPage = 0
        For Each onC As Control In p_SpPage.Controls
            PageName = onC.Name
            If onC.GetType Is GetType(Sp_Touch_Item) Then
                FirstPage = Val(ReplaceExp(UCase(PageName), "Page", ""))
                If FirstPage = oldSpPage And onC.Visible = True Then
                    CType(onC, Sp_Touch_Item).isChecked = True
                    PageClick(onC)
                    Exit Sub
                End If
            End If
        Next

        Dim ofind As Sp_Touch_Item = Nothing
        For i As Integer = 0 To p_SpPage.Controls.Count - 1
            ofind = FindPage(i)
            If Not ofind Is Nothing Then
                If ofind.Visible = True Then
                    ofind.isChecked = True
                    PageClick(ofind)
                    Exit Sub
                End If
            End If
        Next
    End Sub

    Public Sub FindFirstFl()
        Dim FirstSpNo As String = ""
        Dim FirstFl As Integer = 0
        For Each onC As Control In p_TouchGroup.Controls
            FirstSpNo = onC.Name
            If UCase(Mid(FirstSpNo, 1, 2)) = "SP" Then
                FirstFl = Val(ReplaceExp(UCase(FirstSpNo), "SP", ""))
                ' Only the button whose number equals oldFlIndex and which is visible is clicked;
                ' if there is none, nothing is selected.
                If FirstFl = oldFlIndex And onC.Visible = True Then
                    CType(onC, Sp_Touch_Item).isChecked = True
                    FLClick(onC)
                    Exit Sub
                End If
            End If
        Next
    End Sub
    Private Sub Page0_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles Page0.MouseUpOver, Page1.MouseUpOver, Page2.MouseUpOver, Page3.MouseUpOver, Page4.MouseUpOver, Page5.MouseUpOver, Page6.MouseUpOver, Page7.MouseUpOver, Page8.MouseUpOver, Page9.MouseUpOver
        PageClick(oItem)
    End Sub
    ''' <summary>
    ''' Fills the item grid for the category id stored in p_SpPage.Tag, using the page number taken
    ''' from the tab name; the call is ignored until a category has been opened.
    ''' </summary>
    Private Sub PageClick(ByVal oItem As Sp_Touch_Item)
        If p_SpPage.Tag Is Nothing Then Exit Sub
        clearIsChecked2()
        oItem.isChecked = True
        ShowItems2(dTab2, p_SpPage.Tag, Val(ReplaceExp(UCase(oItem.Name), "PAGE", "")))

    End Sub

    ''' <summary>
    ''' Each quantity button writes its value to XsUse.Text and runs the "XSBZ" procedure; the
    ''' Handles clauses decide the mapping, so butt_Tow sets 2, butt_Three sets 3 and butt_Half sets
    ''' 0.5.
    ''' </summary>
    Private Sub butt_One_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_One.MouseUpOver
        PublicDim.XsUse.Text = "1"
        PublicDim.Proc_Gm.CallMeSf(PublicDim.Kproc.GetItemById("XSBZ"))
    End Sub
    Private Sub butt_One_Half_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_Tow.MouseUpOver
        PublicDim.XsUse.Text = "2"
        PublicDim.Proc_Gm.CallMeSf(PublicDim.Kproc.GetItemById("XSBZ"))
    End Sub
    Private Sub butt_Tow_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_Three.MouseUpOver
        PublicDim.XsUse.Text = "3"
        PublicDim.Proc_Gm.CallMeSf(PublicDim.Kproc.GetItemById("XSBZ"))
    End Sub
    Private Sub butt_NumHalf_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_Half.MouseUpOver
        PublicDim.XsUse.Text = "0.5"
        PublicDim.Proc_Gm.CallMeSf(PublicDim.Kproc.GetItemById("XSBZ"))
    End Sub

    Private Sub touch_SpList_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' The timer runs only while the control is visible.
        Timer1.Enabled = Me.Visible
    End Sub

    ''' <summary>
    ''' Mirrors PublicDim.XsUse.Xssl on the buttons: both 1.5 and 2 check butt_Tow, and any other
    ''' value checks butt_Other and shows the value on it, so 4 gives "其他数量" with "(4)" below.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Me.Visible = False Then
            Timer1.Stop()
            Exit Sub
        End If
        Me.clearCheck()
        butt_Other.showtext = "其他数量"
        Select Case PublicDim.XsUse.Xssl
            Case 0.5
                butt_Half.isChecked = True
            Case 1
                butt_One.isChecked = True
            Case 1.5
                butt_Tow.isChecked = True
            Case 2
                butt_Tow.isChecked = True
            Case 3
                butt_Three.isChecked = True
            Case Else
                butt_Other.showtext = "其他数量" & vbCrLf & "(" & PublicDim.XsUse.Xssl.ToString & ")"
                butt_Other.isChecked = True
        End Select
    End Sub

    Private Sub clearCheck()
        butt_One.isChecked = False
        butt_Tow.isChecked = False
        butt_Three.isChecked = False
        butt_Other.isChecked = False
        butt_Half.isChecked = False
    End Sub

    ''' <summary>
    ''' The entry is cleared first, so an earlier value is never reused.
    ''' </summary>
    Private Sub butt_Other_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_Other.MouseUpOver
        frm_SN.numValue = ""
        RemoveHandler frm_SN.ReturnClick, AddressOf R_Click
        AddHandler frm_SN.ReturnClick, AddressOf R_Click
        RemoveHandler frm_SN.OkClick, AddressOf O_Click
        AddHandler frm_SN.OkClick, AddressOf O_Click
        frm_SN.ShowDialog()

    End Sub
    Private Sub R_Click()
        ' Closing the modal form ends ShowDialog and keeps the form for the next opening (under Mono
        ' Hide left the sale window disabled).
        frm_SN.Close()
    End Sub
    Private Sub O_Click()
        ' Zero, negative or non-numeric input (which Val reads as 0) is ignored and the dialog
        ' stays open.
        If Val(frm_SN.numValue) <= 0 Then Exit Sub
        frm_SN.Close()
        PublicDim.XsUse.Text = frm_SN.numValue
        PublicDim.Proc_Gm.CallMeSf(PublicDim.Kproc.GetItemById("XSBZ"))
    End Sub

    Private Sub butt_Cha_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_Cha.MouseUpOver
        ' labM is the text box given to the constructor.
        ShowSeekQuick(labM)
    End Sub


    Private Sub Sp_Touch_Item1_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles Sp_Touch_Item1.MouseUpOver
    End Sub

    ''' <summary>
    ''' The text box passed in is stored only in labM for the search button; oTextBox, which
    ''' SendSale uses, is not set here.
    ''' </summary>
    Sub New(ByVal oTextBox As TextBox)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        labM = oTextBox
    End Sub


End Class
