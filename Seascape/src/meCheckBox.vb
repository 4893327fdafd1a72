''' <summary>
''' Acts as a clickable check box made of a picture and a label. The Checked setter swaps the
''' picture between the checked and unchecked images, and Text and textShow both read and write the
''' label's text.
''' </summary>
Public Class meCheckBox

    Public Property Checked() As Boolean
        Get
            Return _Checked
        End Get
        Set(ByVal value As Boolean)
            _Checked = value
            If value Then
                pic.Image = My.Resources.CheckedOK
            Else
                pic.Image = My.Resources.unChecked
            End If
        End Set
    End Property

    Public Property textShow() As String
        Get
            Return labShow.Text
        End Get
        Set(ByVal value As String)
            Me.labShow.Text = value
        End Set
    End Property
    Public Overrides Property Text() As String
        Get
            Return labShow.Text
        End Get
        Set(ByVal value As String)
            Me.labShow.Text = value
        End Set
    End Property
    ''' <summary>
    ''' Starts False without setting pic's image, so pic shows whatever it already holds until
    ''' Checked is first assigned.
    ''' </summary>
    Private _Checked As Boolean = False
    Private Sub pic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        pic.Click, labShow.Click

        ' Goes through the property rather than _Checked, so each click on the picture or the
        ' label also updates the image.
        Checked = Not Checked

    End Sub
End Class
