Namespace Y_UI
    ''' <summary>参数设置窗口的上下文: 同步服务目录、程序根目录、销售控制和版本名称(进入设置前填写).</summary>
    Public Class tools
        Public Shared p_Cods_Path As String = ""
        Public Shared p_Sea_Path As String = ""
        Public Shared meXsSet As XsClass.XsSetInfo
        ''' <summary>
        ''' When not empty, shown in square brackets in the title of frmParaMain.
        ''' </summary>
        Public Shared Ver As String = ""
    End Class
End Namespace
