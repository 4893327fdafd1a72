''' <summary>
''' Wraps the NC control in a form: numValue reads and writes NC's value, and NC's returnClick and
''' OkClick are re-raised as this form's ReturnClick and OkClick, so the caller decides what happens
''' next. oTextBox only stores a TextBox supplied by the caller.
''' </summary>
Public Class frm_ShowNumControl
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

    Private Sub R_Click()
        RaiseEvent ReturnClick()
    End Sub
    Private Sub O_Click()
        RaiseEvent OkClick()
    End Sub
    Private Sub frm_ShowNumControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Removing each handler before adding it avoids a duplicate subscription if Load runs more
        ' than once.
        RemoveHandler Me.NC.returnClick, AddressOf R_Click
        AddHandler Me.NC.returnClick, AddressOf R_Click
        RemoveHandler Me.NC.OkClick, AddressOf O_Click
        AddHandler Me.NC.OkClick, AddressOf O_Click
    End Sub
End Class
