''' <summary>
''' Fills the form's labels with one data row's name, barcode, spec, unit, purchase price and
''' selling price; callers assign P_drow, then call SetValue.
''' </summary>
Public Class frmGetPdSpxx
    Public P_drow As DataRow = Nothing
    Public Sub SetValue()
        ' With no row assigned, the labels keep their previous text.
        If P_drow Is Nothing Then Exit Sub
        labmc.Text = "名称:【" + MicrocodeShared.MicrocodeStrIoClass.GetS.CVT(P_drow("spno")) + "】" + MicrocodeShared.MicrocodeStrIoClass.GetS.CVT(P_drow("longmc"))
        labtm.Text = "条码:" + MicrocodeShared.MicrocodeStrIoClass.GetS.CVT(P_drow("bz"))
        labspgg.Text = "规格:" + MicrocodeShared.MicrocodeStrIoClass.GetS.CVT(P_drow("spgg"))
        labdw.Text = "单位:" + MicrocodeShared.MicrocodeStrIoClass.GetS.CVT(P_drow("dw"))
        ' Both prices go through CNT rather than CVT.
        labjhj.Text = "进价:" + MicrocodeShared.MicrocodeStrIoClass.GetS.CNT(P_drow("jhj"))
        lablsj.Text = "售价:" + MicrocodeShared.MicrocodeStrIoClass.GetS.CNT(P_drow("lsj"))
    End Sub
End Class
