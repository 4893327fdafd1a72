Imports ParaInfoClass

Namespace Y_UI
    ''' <summary>
    ''' 参数设置: 表格里逐项改 ParaInfo 的参数值, 保存时写回参数文件(ParaInfo.Save).
    ''' SingleSetMulti 只列网络和数据库的参数(同步服务目录、同步间隔、Lite 版的数据库).
    ''' </summary>
    Public Class frmParaMain
        Inherits Form

        Private _Ppara As ParaInfo
        ''' <summary>
        ''' Nothing means list every item. Otherwise only names in this array are listed.
        ''' </summary>
        Private aOnly() As String = Nothing
        Private ReadOnly gridPara As DataGridView

        Public Sub New()
            ' Ms and Name are read-only, and only Value is editable.
            gridPara = EditGrid(Me, "gridPara", {"Ms=参数", "Name=键名", "Value=值"}, 2, AddressOf SaveClick)
            ' Runs with no ParaInfo yet, which only sets the title and leaves the grid empty.
            Fill()
        End Sub

        Public Property Ppara As ParaInfo
            Get
                Return _Ppara
            End Get
            Set(ByVal value As ParaInfo)
                _Ppara = value
                Fill()
            End Set
        End Property

        ''' <summary>只设置网络和数据库部分.</summary>
        Public Sub SingleSetMulti()
            ' Both this method and the Ppara setter refill the grid, so they work in either order.
            aOnly = {"WcfPath", "DataTime", "MainIp_Lite", "MainDbName_Lite", "MainDbUser_Lite", "MainDbPassword_Lite"}
            Fill()
        End Sub

        Private Sub Fill()
            ' A non-empty tools.Ver is added to the title in square brackets.
            Me.Text = If(aOnly Is Nothing, "参数设置", "网络与数据库设置") & If(tools.Ver = "", "", " [" & tools.Ver & "]")
            gridPara.Rows.Clear()
            If _Ppara Is Nothing Then Exit Sub
            For Each o As ParaItem In _Ppara.Items
                ' Contains on the array is case-sensitive, so names must match exactly.
                If aOnly IsNot Nothing AndAlso Not aOnly.Contains(o.Name) Then Continue For
                Dim n As Integer = gridPara.Rows.Add(o.Ms, o.Name, o.Value)
                gridPara.Rows(n).Tag = o
            Next
        End Sub

        ''' <summary>Lite 版的数据库密码存为密文(PublicDim 以 EnDe.DeAes(值, "MicroCode") 读出): 改过的值按明文加密后保存.</summary>
        Private Sub SaveClick()
            gridPara.EndEdit()
            For Each r As DataGridViewRow In gridPara.Rows
                Dim o As ParaItem = CType(r.Tag, ParaItem)
                Dim sValue As String = If(r.Cells("Value").Value, "").ToString.Trim
                ' The unchanged cell still holds the stored ciphertext and is kept as is. A new
                ' non-empty value is encrypted, and an emptied cell is saved as "".
                If o Is _Ppara.MainDbPassword_Lite AndAlso sValue <> o.Value AndAlso sValue <> "" Then sValue = EnDe.EnDe.EnAes(sValue, "MicroCode")
                ' Every listed row writes its trimmed value back, changed or not.
                o.Value = sValue
            Next
            SaveAndClose(Me, AddressOf _Ppara.Save, "参数")
        End Sub
    End Class
End Namespace
