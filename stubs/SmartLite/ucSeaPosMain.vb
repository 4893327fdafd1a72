' Stand-in for the SmartLite dashboard (another program's panel on the login screen of the AppLite
' edition). It is a plain panel that shows which page it is on and the data it was given through
' pubModule.
Namespace SmartLite
    Public Module pubModule
        Friend sDbIp As String = ""
        Friend sDbName As String = ""
        Friend sDbUser As String = ""
        Friend bSharedPara As Boolean
        Friend sSc As String = ""
        Friend sScName As String = ""
        Friend sScKind As String = ""
        Friend sXsDate As String = ""
        Friend sSkj As String = ""
        Friend sSky As String = ""
        Friend sSkyMc As String = ""

        ''' <summary>The head-office database of the Lite edition.</summary>
        Public Sub setDbPath(ByVal sIp As String, ByVal sDb As String, ByVal sUser As String, ByVal sPwd As String, ByVal sPath As String, ByVal sOther As String)
            sDbIp = sIp
            sDbName = sDb
            sDbUser = sUser
        End Sub

        Public Sub setSharedPara()
            bSharedPara = True
        End Sub

        Public Sub setScInfo(ByVal sScNo As String, ByVal sName As String, ByVal sKind As String)
            sSc = sScNo
            sScName = sName
            sScKind = sKind
        End Sub

        Public Sub setXsDate(ByVal sNy As String)
            sXsDate = sNy
        End Sub

        Public Sub setUserInfo(ByVal sSkjNo As String, ByVal sSkj2 As String, ByVal sSkyNo As String, ByVal sMc As String)
            sSkj = sSkjNo
            sSky = sSkyNo
            sSkyMc = sMc
        End Sub
    End Module

    Public Class ucSeaPosMain
        Inherits UserControl

        Public Enum E_Item
            XsMain
            VipMain
            YjMain
        End Enum

        Private eNow As E_Item = E_Item.XsMain
        Private labShow As New Label

        Public Sub New()
            labShow.Dock = DockStyle.Fill
            labShow.Font = New System.Drawing.Font("宋体", 14)
            Controls.Add(labShow)
        End Sub

        ''' <summary>The page shown: 销售 (F1), 会员 (F2), 业绩 (F3).</summary>
        Public Property NowItem As E_Item
            Get
                Return eNow
            End Get
            Set(ByVal value As E_Item)
                eNow = value
                ShowValue()
            End Set
        End Property

        Public Sub PevItem()
            NowItem = CType((eNow + 2) Mod 3, E_Item)
        End Sub

        Public Sub NexItem()
            NowItem = CType((eNow + 1) Mod 3, E_Item)
        End Sub

        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            ShowValue()
            MyBase.OnVisibleChanged(e)
        End Sub

        Private Sub ShowValue()
            Dim aPage() As String = {"销售", "会员", "业绩"}
            labShow.Text = "SmartLite(替身) 当前页: " & aPage(eNow) & " (" & eNow.ToString & ")" & vbCrLf &
                "门店: " & sSc & " " & sScName & " " & sScKind & vbCrLf &
                "营业日期: " & sXsDate & vbCrLf &
                "收款员: " & sSky & " " & sSkyMc & " 收款机: " & sSkj & vbCrLf &
                "数据库: " & sDbIp & " " & sDbName & " " & sDbUser & If(bSharedPara, " (已加载共享参数)", "")
        End Sub
    End Class
End Namespace
