Imports ParaInfoClass

Namespace XsClass
    ''' <summary>
    ''' 销售现场: 门店、收款机、机器号、收款员、销售日期、输入内容和参数.
    ''' 销售日期、机器号和小票宽度在参数文件的 [XsUse] 段.
    ''' </summary>
    Public Class XsUseInfo
        ''' <summary>收银提示的显示方式</summary>
        Public Enum ShowMode
            Srxx = 0
            输液 = 1
        End Enum

        ''' <summary>DisplayText 改变时引发(销售界面的 ShowSrXx 接收)</summary>
        Public Event ShowSrXx(ByVal sText As String, ByVal oMode As ShowMode)

        ''' <summary>
        ''' LoadSale reads from this one ini section and JzOk writes to it, so a date written by
        ''' JzOk is the one LoadSale reads back.
        ''' </summary>
        Private Const Section As String = "XsUse"

        ''' <summary>参数; 启动时设为与 PPara 同一个对象</summary>
        Public Property Para As ParaInfo = New ParaInfo
        Public Property Sc As String = ""
        Public Property Skj As String = ""
        ''' <summary>机器号</summary>
        Public Property Jqh As String = ""
        Public Property Sky As String = ""
        Public Property SkyMc As String = ""
        ''' <summary>销售日期 yyyy-MM-dd; 空表示还没有设置第一个销售日期</summary>
        Public Property Ny As String = ""
        ''' <summary>当前流水号</summary>
        Public Property Lsh As String = ""
        ''' <summary>正在查看的历史流水号</summary>
        Public Property SeekLsh As String = ""
        ''' <summary>输入框的内容(条码、数量、金额)</summary>
        Public Property Text As String = ""
        ''' <summary>下一个商品的数量</summary>
        Public Property Xssl As Decimal = 1
        ''' <summary>小票每行字数</summary>
        Public Property XpLen As Integer = 32

        Private _NowKey As SkyCodeInfo = Nothing
        Private _DisplayText As String = ""

        ''' <summary>登录的收款员, 同时设置 Sky 和 SkyMc</summary>
        Public Property NowKey As SkyCodeInfo
            Get
                Return _NowKey
            End Get
            Set(ByVal value As SkyCodeInfo)
                _NowKey = value
                ' Setting Nothing clears only _NowKey; Sky and SkyMc keep the previous cashier's
                ' values.
                If value Is Nothing Then Exit Property
                Sky = value.SkyId
                SkyMc = value.Skymc
            End Set
        End Property

        ''' <summary>给收银员的一行提示</summary>
        Public Property DisplayText As String
            Get
                Return _DisplayText
            End Get
            Set(ByVal value As String)
                _DisplayText = value
                ' The event fires on every set, even when the text is unchanged, and always with
                ' ShowMode.Srxx; the 输液 mode is never raised from here.
                RaiseEvent ShowSrXx(value, ShowMode.Srxx)
            End Set
        End Property

        ''' <summary>从参数和参数文件读门店、收款机、机器号、销售日期和小票宽度</summary>
        Public Sub LoadSale()
            Sc = Para.Scno.Value
            Skj = Para.Skjno.Value
            ' Jqh falls back to the Skj value just read from Para when the ini file has no Jqh
            ' key, so Skj must be set first.
            Jqh = smartOneLight.Tools.RIni(Para.ParaFile, Section, "Jqh", Skj)
            Ny = smartOneLight.Tools.RIni(Para.ParaFile, Section, "Ny", "")
            ' Val reads the leading number and gives 0 for text with none, so "40" gives 40 and
            ' "abc" gives 0; nothing here checks the width against a range.
            XpLen = CInt(Val(smartOneLight.Tools.RIni(Para.ParaFile, Section, "XpLen", "32")))
        End Sub

        ''' <summary>保存新的销售日期(日结或第一次设置); LoadSale 或重新启动后生效</summary>
        Public Sub JzOk(ByVal sNy As String)
            ' Only the ini file is written; the Ny property keeps its old value.
            smartOneLight.Tools.WIni(Para.ParaFile, Section, "Ny", sNy)
        End Sub

        ''' <summary>参数开关: "Y" 或 "True" 为开</summary>
        Public Function isTrue(ByVal s As String) As Boolean
            ' Trim and UCase make " y " and "true" count as on, while "yes" or "1" count as off;
            ' Microsoft.VisualBasic.Trim turns Nothing into "", so Nothing also counts as off.
            Dim s1 As String = UCase(Trim(s))
            Return s1 = "Y" Or s1 = "TRUE"
        End Function

        Public Function isPrint() As Boolean
            Return isTrue(Para.Print.Value)
        End Function

        Public Function isOpenBox() As Boolean
            Return isTrue(Para.Open.Value)
        End Function

        Public Function isDisplay() As Boolean
            Return isTrue(Para.Ifshow.Value)
        End Function
    End Class
End Namespace
