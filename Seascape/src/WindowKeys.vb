''' <summary>销售界面的键盘消息 (SaleMain.KeyMessage)</summary>
Public Class WindowKeys
End Class
