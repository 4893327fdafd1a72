''' <summary>
''' Shows one product record from a remote data service in the text boxes of panel p_Info. Load
''' first blanks every box and starts Timer1; the first tick stops the timer, runs the query, fills
''' the boxes from the first row, then masks the jhj and psj boxes unless the current store passes
''' CheckScInList. The form closes on Escape or on a configured key code.
''' </summary>
Public Class frm_Seek_SpInfo
    Dim dTab As DataTable = Nothing
    ''' <summary>
    ''' Stays -1 until Load reads the configured key, and is then compared with the whole keyData
    ''' value.
    ''' </summary>
    Dim _CancKey As Integer = -1
    Public Property Sc As String = ""
    Public Property spno As String = ""
    Private Sub butt_Quit_Click(sender As Object, e As EventArgs) Handles butt_Quit.Click
        Me.Close()
    End Sub
    Private Sub ShowData()
        Using ss As New GetWcfDataSet.AccWcfData(PublicDim.XsUse.Para.WcfSetupFile)
            Dim Sql As String = "select * from sc0 where no1='{NO1}' and spno='{SPNO}'"
            Dim ds As DataSet = Nothing
            Try
                ' When Sc is "ALL_", the query reads Zsp0 instead of sc0, but Sc is still
                ' substituted into no1.
                If UCase(Sc) = "ALL_" Then
                    Sql = "select * from Zsp0 where no1='{NO1}' and spno='{SPNO}'"
                End If

                Dim buf As Byte()
                Tools.ShowVipForm("正在得到商品信息", "正在得到商品信息", "", False)
                '建立数据集
                Sql = Tools.ReplaceExp(Sql, "{NO1}", If(Sc, "").Replace("'", "''"))
                Sql = Tools.ReplaceExp(Sql, "{SPNO}", If(spno, "").Replace("'", "''"))
                buf = ss.GetZipDataSet(Sql, "sp".Split(","c))
                ds = ZipDbClass.DSClass.UnZipDataSet(buf)
                dTab = ds.Tables(0).Copy
                ' With no rows, only the long-name box gets a message and the other boxes stay
                ' blank from Load.
                If dTab.checkDataTableHaveRows <= 0 Then
                    text_longmc.Text = "此商品在服务器上不存在，可能已经被删除!!"
                    Exit Sub
                End If
                Make_Control_Value(dTab.Rows(0))
            Catch ex As Exception
                smartOneLight.Tools.ShowErr(ex, "")
            Finally
                If IsNothing(ds) = False Then
                    ds.Dispose()
                End If
                ' Finally runs after success, an empty result or an error, so this closing call is
                ' always made.
                Tools.ShowVipForm("正在得到商品信息", "正在得到商品信息", "", True)
            End Try
        End Using
    End Sub
    Private Sub Make_Control_Value(dRow As DataRow)
        Dim lc As String = ""
        ' Only TextBox children are used. GetPv derives the column name from each box's name into
        ' lc, and a name with no matching column makes Item throw, which ShowData's Catch reports.
        For Each ctl As Control In p_Info.Controls
            If ctl.GetType Is GetType(TextBox) = False Then
                Continue For
            End If
            If dRow Is Nothing Then
                DirectCast(ctl, TextBox).Text = ""
            Else
                smartOneLight.Tools.GetPv(DirectCast(ctl, TextBox).Name, "", lc, "_")
                DirectCast(ctl, TextBox).Text = dRow.Item(lc).ToString
            End If
        Next
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopping first means the query runs once for each Start.
        Timer1.Stop()
        ShowData()
        ' The permission checks run after ShowData so the mask overwrites the loaded value.
        If CheckScInList(PublicDim.XsUse.Para.can_See_jhj_md_List.Value, PublicDim.XsUse.Sc) = False Then
            text_jhj.Text = "[无权查看]"
        End If
        If CheckScInList(PublicDim.XsUse.Para.can_See_Psj_md_List.Value, PublicDim.XsUse.Sc) = False Then
            text_psj.Text = "[无权查看]"
        End If
    End Sub
    ''' <summary>
    ''' An empty list denies and "ALL" allows everyone. A store "ALL_" matches only list "ALL_", and
    ''' a non-numeric store must equal the whole list. A numeric store checks comma-separated single
    ''' numbers or inclusive ranges: with list "3,10-20" and store "15", 3 fails, then 10..20
    ''' contains 15, so the result is True.
    ''' </summary>
    Private Function CheckScInList(sList As String, sIn As String) As Boolean
        If UCase(sList) = "" Then Return False
        If UCase(sList) = "ALL" Then Return True

        If UCase(sIn) = "ALL_" Then
            Return (UCase(sList) = "ALL_")
        End If

        If IsNumeric(sIn) = False Then
            Return UCase(sList) = UCase(sIn)
        Else
            Dim ss() As String = sList.Split(","c)
            Dim s1() As String = Nothing
            Dim b1 As Integer = 0 : Dim b2 As Integer = 0
            For Each a1 As String In ss
                s1 = a1.Split("-"c)
                If s1.Length > 1 Then
                    ' Val ignores trailing text, and in "a-b-c" only the first two parts count.
                    b1 = CInt(Val(s1(0))) : b2 = CInt(Val(s1(1)))
                    If Val(sIn) >= b1 And Val(sIn) <= b2 Then Return True
                Else
                    If Val(sIn) = Val(a1) Then Return True
                End If
            Next
            Return False
        End If
    End Function

    Private Sub frm_Seek_SpInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        _CancKey = CInt(PublicDim.Kproc.GetKeysById("QXXS"))
        Make_Control_Value(Nothing)
        Timer1.Start()
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Escape Then
            Me.Close()
        End If
        ' keyData includes modifier bits, so only that exact combination matches, and the base
        ' handler still runs after Close.
        If CInt(keyData) = _CancKey Then
            Me.Close()
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
End Class
