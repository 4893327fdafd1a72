Imports System.IO
Imports System.Reflection
Imports Xunit
Imports XsClass
Imports XsUi

''' <summary>The sale list, the checkout panel, the quick-sale buttons and the two settings editors.</summary>
Public Class XsUiTests
    Implements IDisposable

    ''' <summary>
    ''' The program-folder layout is created because the parameter editor test builds ParaInfo on
    ''' it.
    ''' </summary>
    Private ReadOnly sDir As String = Path.Combine(Path.GetTempPath(), "XsUiTests_" & Guid.NewGuid.ToString("N"))

    ''' <summary>
    ''' With Silent set, the key-editor test reads the refusal message from Tools.LastMsg.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(Path.Combine(sDir, "SeaPos", "Seascape"))
        smartOneLight.Tools.Silent = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(sDir, True)
    End Sub

    ''' <summary>What a click on the control raises (Button.Click, Label.MouseDoubleClick).</summary>
    Private Shared Sub Raise(ByVal c As Control, ByVal sMethod As String, ByVal e As EventArgs)
        ' Calls the protected On* method declared on Control through reflection, which raises the
        ' event as a real click would; e must match that method's parameter type.
        GetType(Control).GetMethod(sMethod, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {e})
    End Sub

    ''' <summary>
    ''' Depth-first search by type and exact text, returning the first match or Nothing; with "" it
    ''' finds the first control of that type that has no text.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(ByVal oRoot As Control, ByVal sText As String) As T
        For Each c As Control In oRoot.Controls
            If TypeOf c Is T AndAlso c.Text = sText Then Return CType(c, T)
            Dim o As T = Find(Of T)(c, sText)
            If o IsNot Nothing Then Return o
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' A sale line with quantity 1 and the given amount, enough for the list and promotion tests.
    ''' </summary>
    Private Shared Function NewXs(ByVal sSpno As String, ByVal nJe As Decimal) As XsItemInfo
        Dim o As New XsItemInfo
        o.Xs.spno.value = sSpno
        o.Xs.xssl.value = 1D
        o.Xs.xsje.value = nJe
        Return o
    End Function

    ''' <summary>
    ''' A cash payment wrapped as a checkout list item.
    ''' </summary>
    Private Shared Function NewFk(ByVal nJe As Decimal) As SaleJzItem
        Dim o As New XsfkItemInfo
        o.Xsfk.fkfs.value = "现金"
        o.Xsfk.fkje.value = nJe
        Return New SaleJzItem With {.oXsFkItem = o}
    End Function

    <Fact>
    Public Sub Sale_list_follows_lines_payments_and_the_subtotal_row()
        ' Each row gets the list's ISaleI and its handlers and values before Additem; after two
        ' adds the last one is current, and SelectUp then RemoveItem deletes x1, leaving x2
        ' current.
        Dim v As New SaleView
        Dim x1 As XsItemInfo = NewXs("1001", 3.5D), x2 As XsItemInfo = NewXs("2001", 10D)
        For Each x As XsItemInfo In {x1, x2}
            Dim oRow As New SaleItemGroup With {.oiSale = v.ISaleI, .oXsItem = x}
            oRow.SetHandler()
            oRow.SetValue()
            v.Additem(oRow)
        Next
        Assert.Same(x2, v.GetXsItem)
        v.SelectUp()
        v.RemoveItem()
        Assert.Same(x2, v.GetXsItem)
        ' Checkout: the subtotal row, two payments; a double-click on the subtotal row reports its text.
        v.oSaleTotal.Xsje = 10D
        ' The payments sum into Skje: 5 + 20 = 25. Removing the first leaves 20, and the remaining
        ' payment's FkIndex is expected to become 1.
        Dim oXj As New SaleXj With {.XsJe = 10D}
        v.Additem(oXj)
        v.Additem(NewFk(5D))
        v.Additem(NewFk(20D))
        Assert.Equal(25D, v.oJzZq.Skje)
        v.SelectItem(v.JzList(0))
        Assert.Equal(5D, Convert.ToDecimal(v.GetXsFkItem.Xsfk.fkje.value))
        v.RemoveItem()
        Assert.Equal(20D, v.oJzZq.Skje)
        Assert.Equal(1, v.JzList(0).FkIndex)
        Dim oSender As Object = Nothing
        AddHandler v.ItemDbClick, Sub(s As Object, e As MouseEventArgs) oSender = s
        ' Controls(1) of the subtotal row receives the double-click; ItemDbClick passes that child
        ' as sender, so the test checks that its parent is the SaleXj.
        Raise(oXj.Controls(1), "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0))
        Assert.IsType(Of SaleXj)(CType(oSender, Control).Parent)
        ' A subtotal discount lowers the amount due on the subtotal row and raises its discount.
        v.oSaleTotal.Xsje = 9.5D
        Assert.Equal(9.5D, oXj.XsJe)
        Assert.Equal(0.5D, oXj.Zkje)
        ' Back to the sale: only the sale line is left, and it is the current one.
        v.ClearXj()
        Assert.Equal(1, v.Count)
        Assert.Same(x2, v.GetXsItem)
    End Sub

    <Fact>
    Public Sub Checkout_panel_computes_the_change_and_asks_for_a_reprint()
        ' Change is Skje minus Xsje: 100 - 85.50 = 14.50, each shown with two decimals; the
        ' reprint button raises Print_Click with "PRINT".
        Dim o As New JzOk With {.Xsje = 85.5D, .Skje = 100D, .Skfs = "现金"}
        o.Showxx(XsSetInfo.AppVer.Normal)
        Assert.Equal({"85.50", "100.00", "14.50"}, {o.XsjeString, o.SkjeString, o.ZqjeStringTowScreen})
        Dim sBz As String = ""
        AddHandler o.Print_Click, Sub(s As Object, e As EventArgs, b As String) sBz = b
        Raise(Find(Of Button)(o, "重打小票"), "OnClick", EventArgs.Empty)
        Assert.Equal("PRINT", sBz)
    End Sub

    <Fact>
    Public Sub Quick_sale_button_sells_its_item_or_its_set_members()
        ' t1 holds the groups, t2 the buttons (parentid links to t1.id, id is the product code),
        ' and t3 the set members, whose pid matches t2.meid m2.
        Dim t1 As New DataTable, t2 As New DataTable, t3 As New DataTable
        For Each c As String In {"id", "mc", "meid", "other1"} : t1.Columns.Add(c) : Next
        For Each c As String In {"parentid", "meid", "id", "mc", "other1"} : t2.Columns.Add(c) : Next
        For Each c As String In {"id", "parentbz", "pid", "spno", "jg"} : t3.Columns.Add(c) : Next
        t1.Rows.Add("01", "饮料", "@@", "")
        t2.Rows.Add("01", "m1", "1001", "可乐", "")
        t2.Rows.Add("01", "m2", "9001", "套餐", "")
        t3.Rows.Add("1", "@SaleGroup", "m2", "1001", 0)
        t3.Rows.Add("2", "@SaleGroup", "m2", "2001", 0)
        ' The text box gives the quantity 3 for a plain item, while the set's members are each
        ' expected to be sold with quantity 1.
        Dim p As New ParaRight With {._TextBox = New TextBox With {.Text = "3"}}
        Dim oSold As New List(Of String)
        AddHandler p.E_ClickXs, Sub(n As Decimal, s As String) oSold.Add(s & "×" & n.ToString)
        p.InitQuickSale()
        Assert.True(p.setQuickSaleData(t1, t2, t3))
        Raise(Find(Of Button)(p, "可乐"), "OnClick", EventArgs.Empty)
        Raise(Find(Of Button)(p, "套餐"), "OnClick", EventArgs.Empty)
        Assert.Equal({"1001×3", "1001×1", "2001×1"}, oSold)
    End Sub

    <Fact>
    Public Sub Promotion_panel_lists_the_line_s_promotions_and_hands_on_the_chosen_gifts()
        Dim t As New DataTable
        For Each c As String In {"cxno", "mc", "cxlx", "spno", "sl", "jg"} : t.Columns.Add(c) : Next
        Dim x1 As XsItemInfo = NewXs("1001", 7D), x2 As XsItemInfo = NewXs("2001", 10D)
        ' The panel shows only when the current line is one of the promotion's lines: with x2
        ' dShow is False, and with x1 it is True after ReShow. Checking the second gift hands on
        ' only 3002 with its quantity 2.
        Dim oCx As New CxCritical.Critical With {.Head = t.Rows.Add("C1", "买二送一", "MZ"), .CanSelect = True}
        oCx.Gifts.Add(t.Rows.Add("C1", "", "", "3001", 1, 0))
        oCx.Gifts.Add(t.Rows.Add("C1", "", "", "3002", 2, 0))
        oCx.XsItems.Add(x1)
        Dim oSet As New CxCritical.CriticalSet
        oSet.Items.Add(oCx)
        Dim p As New CxLShow With {.oCxs = oSet, .oXsNow = x2}
        Assert.False(p.dShow)
        p.oXsNow = x1
        p.ReShow()
        Assert.True(p.dShow)
        Dim sGot As String = ""
        AddHandler p.StartCx, Sub(c As CxCritical.Critical, a0 As List(Of seaPosTableInfo.Cx0Selected), a1 As List(Of seaPosTableInfo.Cx1Selected)) sGot = c.Cxno & ":" & String.Join(",", a1.Select(Function(o) o.spno & "×" & o.sl.ToString))
        Find(Of CheckedListBox)(p, "").SetItemChecked(1, True)
        Raise(Find(Of Button)(p, "领取赠品"), "OnClick", EventArgs.Empty)
        Assert.Equal("C1:3002×2", sGot)
    End Sub

    <Fact>
    Public Sub Key_reassigned_in_the_key_editor_is_read_back_and_a_clash_is_refused()
        Dim sKey As String = Path.Combine(sDir, "Key.ini")
        ' QXXS already holds Delete, so giving XJJZ (row 1 of the grid) the same key is refused
        ' with a message about the duplicate; F2 is then accepted, saved and read back, and F1 is
        ' free.
        File.WriteAllText(sKey, "[NOMARKET]" & vbCrLf & "QXXS=Delete" & vbCrLf & "XJJZ=F1" & vbCrLf, smartOneLight.Tools.AnsiEncoding)
        Dim k As New ProcInfoClass.ProcInfo
        k.SetFile(sKey, Path.Combine(sDir, "KeyMs.ini"), "NOMARKET")
        Dim f As New Y_UI.SetProcKey With {.Kproc = k}
        Dim g As DataGridView = CType(f.Controls.Find("gridKey", True)(0), DataGridView)
        Dim oSave As Control = f.Controls.Find("butSave", True)(0)
        g.Rows(1).Cells("Key").Value = "Delete"
        Raise(oSave, "OnClick", EventArgs.Empty)
        Assert.Contains("重复", smartOneLight.Tools.LastMsg)
        g.Rows(1).Cells("Key").Value = "F2"
        Raise(oSave, "OnClick", EventArgs.Empty)
        Dim k2 As New ProcInfoClass.ProcInfo
        k2.SetFile(sKey, Path.Combine(sDir, "KeyMs.ini"), "NOMARKET")
        Assert.Equal("XJJZ", k2.GetItemByKey(Keys.F2).Id)
        Assert.Null(k2.GetItemByKey(Keys.F1))
    End Sub

    <Fact>
    Public Sub Parameter_saved_in_the_settings_editor_is_read_back()
        ' Setting Print in the grid and saving writes it to disk for a new ParaInfo; after
        ' SingleSetMulti the grid is expected to hold 6 rows.
        Dim sApp As String = Path.Combine(sDir, "SeaPos", "Seascape")
        Dim f As New Y_UI.frmParaMain With {.Ppara = New ParaInfoClass.ParaInfo(sApp)}
        Dim g As DataGridView = CType(f.Controls.Find("gridPara", True)(0), DataGridView)
        g.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("Name").Value.ToString = "Print").Cells("Value").Value = "N"
        Raise(f.Controls.Find("butSave", True)(0), "OnClick", EventArgs.Empty)
        Assert.Equal("N", New ParaInfoClass.ParaInfo(sApp).Print.Value)
        Dim f2 As New Y_UI.frmParaMain With {.Ppara = New ParaInfoClass.ParaInfo(sApp)}
        f2.SingleSetMulti()
        Assert.Equal(6, CType(f2.Controls.Find("gridPara", True)(0), DataGridView).Rows.Count)
    End Sub
End Class
