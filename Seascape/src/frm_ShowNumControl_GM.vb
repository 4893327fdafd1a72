''' <summary>
''' 管理员数字小窗口
''' </summary>
Public Class frm_ShowNumControl_GM
    ''' <summary>
    ''' These events are declared but not raised in this class; NC's buttons close the form directly
    ''' instead.
    ''' </summary>
    Public Event ReturnClick()
    Public Event OkClick()
    Public Property numValue() As String
        Get
            Return Me.NC.numValue
        End Get
        Set(ByVal value As String)
            Me.NC.numValue = value
        End Set
    End Property


    Dim _oTextBox As TextBox = Nothing
    Public Property oTextBox() As TextBox
        Get
            Return _oTextBox

        End Get
        Set(ByVal value As TextBox)
            _oTextBox = value
        End Set
    End Property

    ''' <summary>
    ''' Return sets the value to Nothing through NC before closing, so it can be told apart from OK,
    ''' which closes and leaves the entered value in NC for the caller to read.
    ''' </summary>
    Private Sub R_Click()
        '2016-08-09 分单界面点聚返回导致全部清除
        numValue = Nothing
        Me.Close()
    End Sub
    Private Sub O_Click()
        Me.Close()
    End Sub
    Private Sub frm_ShowNumControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Removing each handler before adding it avoids duplicate subscriptions if Load runs
        ' again.
        RemoveHandler Me.NC.returnClick, AddressOf R_Click
        AddHandler Me.NC.returnClick, AddressOf R_Click
        RemoveHandler Me.NC.OkClick, AddressOf O_Click
        AddHandler Me.NC.OkClick, AddressOf O_Click
    End Sub
End Class
