''' <summary>
''' 电子秤(ACLAS)热键纸上的一个键: 显示键号、商品、售价; 单击选中, 双击用 frmAddDJMx 修改并保存到
''' spgroup (bz='@ACLAS', id=两位键号, mc=商品编码, other1=品名).
''' </summary>
Public Class DjSpItem
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Raised by a single or a double click on either label, with this key as the argument. The
    ''' control never sets isSelect itself, so the listener decides which key shows as selected.
    ''' </summary>
    Public Event SelectChanged(ByVal oItem As DjSpItem)

    Public spno As String = ""
    Public longmc As String = ""
    Public Lsj As Decimal = 0
    ''' <summary>
    ''' Key number shown on the top label. SaveClick left-pads it to two digits for spgroup.id, so
    ''' "1" and "01" are saved under the same key.
    ''' </summary>
    Public nIndex As String = "01"
    ''' <summary>
    ''' Passed unchanged to the edit dialog on a double-click.
    ''' </summary>
    Public dSpTab As DataTable = Nothing

    Private lab_Key As New Label
    Private lab_Sp As New Label

    Public Sub New()
        lab_Key.Dock = DockStyle.Top
        lab_Key.Height = 16
        lab_Key.BackColor = Color.FromArgb(64, 64, 64)
        lab_Key.ForeColor = Color.White
        lab_Sp.Dock = DockStyle.Fill
        lab_Sp.BackColor = Color.White
        lab_Sp.TextAlign = ContentAlignment.MiddleCenter
        ' The Fill label is added before the Top label, so the Top label takes its 16-point strip
        ' first and the Fill label gets the rest.
        Me.Controls.Add(lab_Sp)
        Me.Controls.Add(lab_Key)
        AddHandler lab_Key.Click, AddressOf Item_Click
        AddHandler lab_Sp.Click, AddressOf Item_Click
        AddHandler lab_Key.DoubleClick, AddressOf Item_DoubleClick
        AddHandler lab_Sp.DoubleClick, AddressOf Item_DoubleClick
    End Sub

    Private _isSelect As Boolean = False
    ''' <summary>选中时背景(2点内边距)显示为蓝框</summary>
    Public Property isSelect() As Boolean
        Get
            Return _isSelect
        End Get
        Set(ByVal value As Boolean)
            _isSelect = value
            Me.BackColor = If(value, Color.Blue, Color.Transparent)
        End Set
    End Property

    Public Sub setValue()
        ' An empty spno leaves only the key number on top and a blank lower label. For example,
        ' nIndex "03" with spno "6901" shows "03  6901".
        lab_Key.Text = nIndex & IIf(spno = "", "", "  " & spno)
        lab_Sp.Text = IIf(spno = "", "", longmc & vbCrLf & Format(Lsj, "0.00"))
    End Sub

    ''' <summary>
    ''' Clears the item but keeps nIndex and dSpTab, then redraws. It does not touch spgroup.
    ''' </summary>
    Public Sub reSetdata()
        spno = ""
        longmc = ""
        Lsj = 0
        setValue()
    End Sub

    Private Sub Item_Click(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent SelectChanged(Me)
    End Sub

    Private Sub Item_DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent SelectChanged(Me)
        Dim oFrm As New frmAddDJMx
        oFrm.dSpTab = dSpTab
        oFrm.oItem = Me
        oFrm.Mode = "NEW"
        AddHandler oFrm.SaveClick, AddressOf SaveClick
        oFrm.ShowDialog()
        oFrm.Dispose()
    End Sub

    Private Sub SaveClick(ByVal saveMode As String, ByRef dClose As Boolean)
        Try
            Dim sId As String = nIndex.PadLeft(2, "0"c)
            PublicDim.Acc.SetMode(IAccSqliteInterFace.E_SetMode.Main)
            PublicDim.Acc.RunSqlIud("delete from spgroup where bz='@ACLAS' and id=@p0", sId)
            PublicDim.Acc.RunSqlIud("insert into spgroup (id,mc,bz,other1,chgdate,chgtime) values (@p0,@p1,'@ACLAS',@p2,@p3,@p4)",
                                    sId, spno, longmc, Format(Now, "yyyy-MM-dd"), Format(Now, "HH:mm:ss"))
            ' The labels refresh only after both statements succeed.
            setValue()
        Catch ex As Exception
            dClose = False
            smartOneLight.Tools.ShowErr(ex, "保存秤键")
        End Try
    End Sub

End Class
