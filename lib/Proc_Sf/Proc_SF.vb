Imports XsClass

Namespace Proc_Sf
    ''' <summary>
    ''' 功能键处理: 每个类只处理自己的功能号, 其它的忽略; 参数(收款员输入的数)在 XsUse.Text.
    ''' 作用于当前的销售控制 XsSetInfo(最后建立的那个, 即全局 XsSet).
    ''' </summary>
    Public MustInherit Class Proc_SF
        ''' <summary>
        ''' This returns silently when the item is Nothing, when there is no current sale control,
        ''' or when that control has no XsUse.
        ''' </summary>
        Public Sub CallMeSf(ByVal oItem As ProcInfoClass.ProcItem)
            If oItem Is Nothing Then Exit Sub
            Dim oSet As XsSetInfo = XsSetInfo.NowXsSet
            If oSet Is Nothing OrElse oSet.XsUse Is Nothing Then Exit Sub
            Try
                ' The Id is trimmed and upper-cased before Run, so an id such as "qxxs " still
                ' matches "QXXS". A Nothing text becomes "".
                Run(UCase(oItem.Id.Trim), oSet, If(oSet.XsUse.Text, "").Trim)
            Catch ex As Exception
                XsSetInfo.WriteError(ex, "CallMeSf:" & oItem.Id)
                oSet.Show(ex.Message)
            End Try
        End Sub

        Protected MustOverride Sub Run(ByVal sId As String, ByVal oSet As XsSetInfo, ByVal sText As String)
    End Class

    ''' <summary>功能: 取消、退货、数量、小计结账、各种付款、流水号查询、高级功能(报表号).</summary>
    Public Class GM_Proc_SF
        Inherits Proc_SF
        Protected Overrides Sub Run(ByVal sId As String, ByVal oSet As XsSetInfo, ByVal sText As String)
            Select Case sId
                Case "QXXS"
                    ' The same key cancels the current payment in Jz mode and otherwise deletes
                    ' the current sale line.
                    If oSet.XsMode = XsSetInfo.UiMode.Jz Then oSet.CancelNowFk() Else oSet.DeleteNowXs()
                Case "XSTH" : oSet.ReturnNowXs()
                Case "XSBZ" : oSet.SetXssl(sText)
                Case "JZMORE" : oSet.JzMore()
                ' All of these payment ids go to Tender, which gets the id so it can tell them
                ' apart.
                Case "XJJZ", "XYKJZ", "HYKJZ", "ICCARD", "ZPJZ", "JZOWN1", "ALIPAY" : oSet.Tender(sId, sText)
                Case "CKSLH" : oSet.SeekLshXs(sText)
                ' The typed number is passed on as the report number.
                Case "DOREPORTS" : oSet.RaiseDoReports(sText)
            End Select
        End Sub
    End Class

    ''' <summary>前台: 挂账、恢复挂账、开钱箱; 其它 QT 键(上级键)请界面显示下级键.</summary>
    Public Class QT_Proc_SF
        Inherits Proc_SF
        Protected Overrides Sub Run(ByVal sId As String, ByVal oSet As XsSetInfo, ByVal sText As String)
            Select Case sId
                Case "QT_GZ" : oSet.SaveGz(sText)
                Case "QT_HFGZ" : oSet.LoadGz(sText)
                Case "QT_OPENBOX"
                    ' The permission is checked first. When opening is allowed but EscOpenBox is
                    ' Nothing, the key does nothing.
                    If Not oSet.XsUse.isOpenBox() Then
                        oSet.Show("已经禁止开钱箱")
                    ElseIf oSet.EscOpenBox IsNot Nothing Then
                        oSet.EscOpenBox.PrintOut()
                    End If
                Case Else
                    ' Other QT ids ask the screen to show their sub-keys. Ids that do not start
                    ' with "QT" are ignored.
                    If sId.StartsWith("QT") Then oSet.RaiseShow("QT")
            End Select
        End Sub
    End Class

    ''' <summary>前台折扣: 赠送.</summary>
    Public Class ZKQT_Proc_SF
        Inherits Proc_SF
        Protected Overrides Sub Run(ByVal sId As String, ByVal oSet As XsSetInfo, ByVal sText As String)
            If sId = "ZKQT_ZS" Then
                oSet.ZsNowXs()
            ElseIf sId.StartsWith("ZKQT") Then
                oSet.RaiseShow("ZKQT")
            End If
        End Sub
    End Class

    ''' <summary>单品折扣 ZKDP_*.</summary>
    Public Class ZKDP_Proc_SF
        Inherits Proc_SF
        Protected Overrides Sub Run(ByVal sId As String, ByVal oSet As XsSetInfo, ByVal sText As String)
            Select Case sId
                Case "ZKDP_DBFB", "ZKDP_DJE", "ZKDP_ZDJG", "ZKDP_ZDJE", "ZKDP_ZDJESL", "ZKDP_DP0", "ZKDP_DPPFJ"
                    ' The id is passed through so that ZkDp can choose the kind of line discount,
                    ' with the typed number as its amount.
                    oSet.ZkDp(sId, sText)
                Case Else
                    If sId.StartsWith("ZKDP") Then oSet.RaiseShow("ZKDP")
            End Select
        End Sub
    End Class

    ''' <summary>小计(整单)折扣 ZKXJ_*.</summary>
    Public Class ZKXJ_Proc_SF
        Inherits Proc_SF
        Protected Overrides Sub Run(ByVal sId As String, ByVal oSet As XsSetInfo, ByVal sText As String)
            Select Case sId
                Case "ZKXJ_XJBFB", "ZKXJ_XJJE", "ZKXJ_XJ0", "ZKXJ_CANCXJ"
                    ' The id selects the kind of whole-sale discount and sText carries the typed
                    ' amount.
                    oSet.ZkXj(sId, sText)
                Case Else
                    If sId.StartsWith("ZKXJ") Then oSet.RaiseShow("ZKXJ")
            End Select
        End Sub
    End Class
End Namespace
