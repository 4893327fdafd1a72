Imports seaPosTableInfo

Namespace XsClass
    ''' <summary>销售行: xs 行、商品资料和行上的优惠状态.</summary>
    Public Class XsItemInfo
        ''' <summary>
        ''' The xs row. Sl, Dj, Je and Spno below read and write its fields.
        ''' </summary>
        Public Property Xs As New seaPosTableInfo.xsInfo
        ''' <summary>
        ''' Product record. GlobalSaleItem.CondJe matches it against promotion conditions.
        ''' </summary>
        Public Property Sc0 As seaPosTableInfo.sc0Info
        Public Property State As New XsItemState
        ''' <summary>"" 自动定价; ZDJG 指定价格; PFJ 批发价; ZS 赠送; CXZS 促销赠品; GZS 小计赠品.</summary>
        Public PriceMode As String = ""
        ''' <summary>单品优惠金额(ZKDP_*), 从行金额中减去.</summary>
        Public JeDp As Decimal = 0
        ''' <summary>给这一行定价或赠送的促销单号.</summary>
        Public Cxno As String = ""

        ''' <summary>
        ''' Reads through XsSetInfo.N, so an empty or non-numeric xssl gives 0.
        ''' </summary>
        Friend Property Sl As Decimal
            Get
                Return XsSetInfo.N(Xs.xssl.value)
            End Get
            Set(ByVal value As Decimal)
                Xs.xssl.value = value
            End Set
        End Property
        Friend Property Dj As Decimal
            Get
                Return XsSetInfo.N(Xs.xsdj.value)
            End Get
            Set(ByVal value As Decimal)
                Xs.xsdj.value = value
            End Set
        End Property
        ''' <summary>
        ''' Read-only here: within this class only JsJe writes xsje.
        ''' </summary>
        Friend ReadOnly Property Je As Decimal
            Get
                Return XsSetInfo.N(Xs.xsje.value)
            End Get
        End Property
        Friend ReadOnly Property Spno As String
            Get
                Return Xs.spno.value.ToString
            End Get
        End Property

        ''' <summary>xsje = 单价×数量 − 单品优惠; zkje = 零售价×数量 − xsje.</summary>
        Friend Sub JsJe()
            ' For example, Dj 3.335 and Sl 3 give 10.005, which rounds away from zero to 10.01.
            ' After subtracting JeDp 0.50 the result is 9.51.
            Dim nJe As Decimal = Math.Round(Dj * Sl, 2, MidpointRounding.AwayFromZero) - JeDp
            Xs.xsje.value = nJe
            ' zkje is the difference from the retail price. With lsj 4 and Sl 3 it is 12.00 − 9.51
            ' = 2.49. It turns negative when the price charged is above lsj.
            Xs.zkje.value = Math.Round(XsSetInfo.N(Xs.lsj.value) * Sl, 2, MidpointRounding.AwayFromZero) - nJe
        End Sub

        ''' <summary>同一种状态只留一条.</summary>
        Friend Sub SetState(ByVal sMode As String, ByVal sMc As String, ByVal nJe As Decimal)
            ' Any state of the same mode is removed first. An empty sMc therefore just removes the
            ' state.
            State.M_State.RemoveAll(Function(o) o.Mode = sMode)
            If sMc <> "" Then State.M_State.Add(New M_SaleStateItem With {.Mode = sMode, .Mc = sMc, .Je = nJe})
        End Sub
    End Class

    ''' <summary>销售行上的状态(折扣、促销、退货等), 界面逐条显示.</summary>
    Public Class XsItemState
        ''' <summary>
        ''' The list the screen reads, one entry per state shown under the line.
        ''' </summary>
        Public M_State As New List(Of M_SaleStateItem)
    End Class

    Public Class M_SaleStateItem
        ''' <summary>状态的功能号, 如 ZKDP_DBFB、CX、TIME、XSTH.</summary>
        Public Mode As String = ""
        ''' <summary>显示的文字.</summary>
        Public Mc As String = ""
        ''' <summary>
        ''' Amount shown with the state.
        ''' </summary>
        Public Je As Decimal = 0
    End Class

    ''' <summary>xsfk 行: 一笔付款.</summary>
    Public Class XsfkRow
        Inherits seaPosTableInfo.TableInfo
        Public Sub New()
            MyBase.New("xsfk")
        End Sub
        ''' <summary>
        ''' Add creates each field against the "xsfk" table passed to the base constructor. Fields
        ''' marked "N" are the ones read as numbers through XsSetInfo.N.
        ''' </summary>
        Public fkno As InfoField = Add("fkno")
        Public fkfs As InfoField = Add("fkfs")
        Public fkje As InfoField = Add("fkje", "N")
        Public zqje As InfoField = Add("zqje", "N")
        Public kh As InfoField = Add("kh")
    End Class

    Public Class XsfkItemInfo
        Public Property Xsfk As New XsfkRow
        Public Property Index As Integer
        Friend ReadOnly Property Fkje As Decimal
            Get
                Return XsSetInfo.N(Xsfk.fkje.value)
            End Get
        End Property
    End Class

    ''' <summary>小计优惠行: spno XJBFB/XJJE/XJ0/XJQL/XJCX, je 优惠金额, zk 折扣率.</summary>
    Public Class XjZkRow
        Inherits seaPosTableInfo.TableInfo
        Public Sub New()
            MyBase.New("xjzk")
        End Sub
        Public spno As InfoField = Add("spno")
        Public mc As InfoField = Add("mc")
        Public je As InfoField = Add("je", "N")
        Public zk As InfoField = Add("zk", "N")
    End Class

    Public Class XjZkItemInfo
        Public Property XjZk As New XjZkRow
        ''' <summary>
        ''' Used by Hjje and JsXsHj. An empty je counts as 0.
        ''' </summary>
        Friend ReadOnly Property Je As Decimal
            Get
                Return XsSetInfo.N(XjZk.je.value)
            End Get
        End Property
    End Class

    ''' <summary>会员卡: 卡号 mid, 持卡人 mc, 电话 dh, 储值 je, 积分 jf.</summary>
    Public Class VipCardRow
        Inherits seaPosTableInfo.TableInfo
        Public Sub New()
            MyBase.New("vipcard")
        End Sub
        Public mid As InfoField = Add("mid")
        Public mc As InfoField = Add("mc")
        Public dh As InfoField = Add("dh")
        Public je As InfoField = Add("je", "N")
        Public jf As InfoField = Add("jf", "N")
    End Class

    ''' <summary>会员卡的业务组/业务.</summary>
    Public Class VipGroupRow
        Inherits seaPosTableInfo.TableInfo
        Public Sub New()
            MyBase.New("ywgroup")
        End Sub
        Public name As InfoField = Add("name")
    End Class

    Public Class XsCardItemInfo
        Public Property Card As New VipCardRow
        ''' <summary>"Z" 本人卡, 其它为团体卡.</summary>
        Public Property Q_Z As String = "Z"
        Public Property Yw_Group As New VipGroupRow
        Public Property Yw_lists As New List(Of VipGroupRow)
        Public ReadOnly Property GetYwGroupName As String
            Get
                Return Yw_Group.name.value.ToString
            End Get
        End Property
    End Class

    ''' <summary>本机一天的流水号清单(lsh, ctime, xsje), 供流水号查询窗口.</summary>
    Public Class LshSeekClass
        Public Ny As String = ""
        Public Jqh As String = ""
        Public LshTab As DataTable
    End Class

    ''' <summary>电子秤读数: 重量 nSl, 金额 nJe(-1 没有金额).</summary>
    Public Class DZCdata
        Public nSl As Decimal = 0
        ''' <summary>
        ''' -1 tells "no amount" apart from a real amount of 0.
        ''' </summary>
        Public nJe As Decimal = -1
    End Class

    Public Module common4
        Public Const sXsClassName As String = "XsClass"
    End Module

    Public Module PublicDim
        Public Const sXsGzExt As String = ".XsGz"
    End Module
End Namespace
