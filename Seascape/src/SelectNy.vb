''' <summary>
''' Lets the user pick a day and hands it back through Ny as yyyy-MM-dd text. The caller seeds the
''' box with SetRq, which shows the day after the given date. Up/Down keys or the two step buttons
''' move it one day through AddDay, which parses and rewrites the box text. Key 1 or the Yes button
''' copy the text into _Ny and close, while Escape or 0 blank _Ny, so an empty Ny means the choice
''' was cancelled.
''' </summary>
Public Class SelectNy
    Private _Ny As String = ""

    Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

    End Sub

    Private Sub SaleJz_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Key codes are Keys values: 38 Up, 40 Down, 27 Escape, 48 and 96 the digit 0 on the main
        ' row and keypad, 49 and 97 the digit 1.
        If e.KeyCode = 38 Then
            e.Handled = True
            Call AddDay(1)
        End If
        If e.KeyCode = 40 Then
            e.Handled = True
            Call AddDay(-1)
        End If
        If e.KeyCode = 27 Or e.KeyCode = 48 Or e.KeyCode = 96 Then
            e.Handled = True
            _Ny = ""
            Me.Close()
        End If
        If e.KeyCode = 49 Or e.KeyCode = 97 Then
            e.Handled = True
            Call JzOk()
        End If
    End Sub


    Public Sub SetRq(ByVal sNy As String)
        Dim dtNy As DateTime = DateTime.Parse(sNy)
        dtNy = dtNy.AddDays(1)
        textJzNy.Text = Format(dtNy, "yyyy-MM-dd")
    End Sub

    Private Sub AddDay(ByVal iDay As Int16)
        ' DateTime.Parse throws if the box has been edited into text that is not a date.
        Dim dtNy As DateTime = DateTime.Parse(textJzNy.Text)
        dtNy = dtNy.AddDays(iDay)
        textJzNy.Text = Format(dtNy, "yyyy-MM-dd")
        textJzNy.SelectAll()
    End Sub


    Private Sub JzOk()
        _Ny = textJzNy.Text
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without touching _Ny, so Ny keeps its earlier value, which is empty unless it was set
    ''' first.
    ''' </summary>
    Private Sub buttNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttNo.Click
        Me.Close()
    End Sub


    Private Sub buttUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttUp.Click
        Call AddDay(1)
        textJzNy.Focus()
        textJzNy.SelectAll()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call AddDay(-1)
        textJzNy.Focus()
        textJzNy.SelectAll()
    End Sub

    Public Property Ny() As String
        Get
            Return _Ny
        End Get
        Set(ByVal value As String)
            _Ny = value
        End Set
    End Property

    Private Sub buttYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttYes.Click
        _Ny = textJzNy.Text
        Me.Close()
    End Sub
End Class
