''' <summary>
''' Shows a title and text on two labels; each property keeps its value in a private field and
''' copies it to its label when set, so reading returns the last assigned value.
''' </summary>
Public Class frm_Running


    Public Property Text As String
        Set(value As String)
            _text = value
            lab_text.Text = value
        End Set
        Get
            Return _text
        End Get
    End Property
    Dim _text As String = ""

    Public Property title As String
        Set(value As String)
            _title = value
            lab_Title.Text = value
        End Set
        Get
            Return _title
        End Get
    End Property
    Dim _title As String = ""
End Class
