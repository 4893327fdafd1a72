' Gates and opens the sale and settings windows. MakeFirstNy makes sure XsUse.Ny has a value, and
' on the first success it also stores that value through SaveJzNy. StartXs runs that check, then
' compares the stored value with XsUse.Ny and stops on a mismatch. After that it shows whichever
' sale form SaleMainShow selects, but only if CreateXsInterface has already built it.
' JoinXsSetEvents wires XsSet events to an interface object by name through reflection. StartPara
' and StartKeyProc ask for the settings password before opening their modal dialogs.
Imports GroupPageBrower
Imports System.Windows.Forms

Module FrmShow
    Public Function MakeFirstNy() As Boolean
        ' A blank Ny opens a dialog to set it, and it is checked again after the dialog because
        ' the dialog can close without setting it.
        If XsUse.Ny.Trim = "" Then
            Dim setFirstNy As New frmSetFirstXsNy
            setFirstNy.ShowDialog()
        End If
        If XsUse.Ny.Trim = "" Then Return False
        ' The stored value is written only while it is still empty, so the first successful run
        ' seeds it and later runs never overwrite it.
        If getJzNy() = "" Then SaveJzNy(XsUse.Ny)
        Return True
    End Function
    Public Sub StartXs(ByVal oFrm_Login As System.Windows.Forms.Form)
        If MakeFirstNy() = False Then Exit Sub

        ' UCase makes the comparison ignore case. A mismatch stops here, before any window is
        ' touched.
        If UCase(getJzNy()) <> UCase(XsUse.Ny) Then
            MessageBox.Show("系统结账日期与本地存储结账日期不同!!" & vbCrLf _
                            & "请联系公司进行核查!!", "结账日期被更改", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If SaleMainShow = MainShowMode.超市 Then

            ' If CreateXsInterface has not built the form for the current mode, the variable is
            ' Nothing and the empty Else means nothing is shown.
            If FrmXs Is Nothing = False Then
                FrmXs.Owner = oFrm_Login
                ' Data is loaded into memory before showing. Maximized after each show: under Mono the window
                ' manager drops the state of a hidden window, so a second opening came back small.
                FrmXs.SetMemoryDataAll()
                FrmXs.Show()
                FrmXs.WindowState = FormWindowState.Maximized
                FrmXs.Focus()
            Else
            End If
        Else
            If frmXs_Touch Is Nothing = False Then
                frmXs_Touch.Owner = oFrm_Login
                frmXs_Touch.SetMemoryDataAll()
                frmXs_Touch.Show()
                frmXs_Touch.WindowState = FormWindowState.Maximized
                frmXs_Touch.Focus()
            Else
            End If
        End If
    End Sub
    ''' <summary>按 SaleMainShow 建立销售窗口(超市: SaleMain, 餐饮: SaleMainTouch); 窗口建立时接上销售场景</summary>
    Public Sub CreateXsInterface(ByVal oFrm As System.Windows.Forms.Form)
        If SaleMainShow = MainShowMode.超市 Then
            FrmXs = New SaleMain
        Else
            frmXs_Touch = New SaleMainTouch
        End If
        ' These delegates are assigned in both modes.
        XsSet.GetVipCardId = AddressOf Tools.GetVipCardId
        XsSet.GetPassWord = AddressOf Tools.GetPassWord
    End Sub

    ''' <summary>把销售场景的事件 E_X 接到 oUi 里参数相同的方法 X (UiSaleMain, UiSaleMain_Touch, 销售窗口)</summary>
    Public Sub JoinXsSetEvents(ByVal oUi As Object)
        Const nFlags As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic
        For Each oEvent As Reflection.EventInfo In GetType(XsClass.XsSetInfo).GetEvents()
            ' The parameter types come from the delegate's Invoke method, so a method with the
            ' right name but different parameters is not matched.
            Dim aTypes() As Type = (From p In oEvent.EventHandlerType.GetMethod("Invoke").GetParameters() Select p.ParameterType).ToArray
            ' Mid(..., 3) drops the first two characters, so an event named E_Print is matched to
            ' a method Print, public or not.
            Dim oMethod As Reflection.MethodInfo = oUi.GetType().GetMethod(Mid(oEvent.Name, 3), nFlags, Nothing, aTypes, Nothing)
            ' An event with no matching method stays unwired. Each call adds handlers again, so
            ' calling twice on the same object doubles every wired handler.
            If oMethod IsNot Nothing Then oEvent.AddEventHandler(XsSet, [Delegate].CreateDelegate(oEvent.EventHandlerType, oUi, oMethod))
        Next
    End Sub

    Public Sub StartPara()
        '进入到参数设置
        If Tools.GetPasswordIfOk(XsUse.Para.Setkey.Value, "请输入参数设置的密码!!") = False Then
            Exit Sub
        End If
        Dim frmPara As New Y_UI.frmParaMain
        ' The form is constructed before these shared fields are set, so only code that runs when
        ' the dialog is shown sees these values.
        Y_UI.tools.p_Cods_Path = PPara.WcfPath.Value


        Y_UI.tools.p_Sea_Path = sSea_Path
        Y_UI.tools.meXsSet = XsSet
        Y_UI.tools.Ver = meVer.ToString
        frmPara.Ppara = PPara
        frmPara.ShowDialog()
    End Sub

    Public Sub StartKeyProc(ByVal oForm As System.Windows.Forms.Form)
        If Tools.GetPasswordIfOk(XsUse.Para.Setkey.Value, "请输入参数设置的密码!!") = False Then
            Exit Sub
        End If
        Dim SetProcKey As New Y_UI.SetProcKey
        SetProcKey.Owner = oForm
        SetProcKey.Kproc = Kproc
        SetProcKey.ShowDialog()
    End Sub
End Module
