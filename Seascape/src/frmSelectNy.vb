''' <summary>
''' Shows a date in d_Ny that the user steps one day at a time, then confirms or cancels. Escape and
''' Enter call the cancel and confirm handlers, and the plus and minus keys call AddDay, as the
''' arrow labels do. Confirm closes with Yes and cancel with No, and callers then read seekNy.
''' </summary>
Public Class frmSelectNy
    Private _Title As String = "请调整日期"

    Public Property Title() As String
        Get
            Return _Title
        End Get
        Set(ByVal value As String)
            _Title = value
            ' Setting Title also refreshes the label at once.
            Me.lab_Title.Text = _Title
        End Set
    End Property

    Public Property seekNy() As String
        Get
            Return d_Ny.Text
        End Get
        Set(ByVal value As String)
            d_Ny.Text = value

        End Set
    End Property

    Private Sub frmSelectNy_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            ' Nothing is passed because the handlers ignore their argument.
            butt_Quit_MouseUpOver(Nothing)
        End If

        If e.KeyCode = Keys.Enter Then
            butt_Yes_MouseUpOver(Nothing)
        End If


        If e.KeyCode = Keys.Add Or e.KeyCode = Keys.Oemplus Then
            AddDay(1)
        End If
        If e.KeyCode = Keys.Subtract Or e.KeyCode = Keys.OemMinus Then
            AddDay(-1)
        End If
    End Sub

    Private Sub butt_Quit_MouseUpOver(ByVal oItem As TouchPro.MicroLabel) Handles butt_Quit.MouseUpOver
        ' Cancel reports No rather than Cancel, so callers must test for No.
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    Private Sub MicroLabel2_MouseUpOver(ByVal oItem As TouchPro.MicroLabel) Handles MicroLabel2.MouseUpOver
        AddDay(1)
    End Sub

    Private Sub MicroLabel1_MouseUpOver(ByVal oItem As TouchPro.MicroLabel) Handles MicroLabel1.MouseUpOver
        AddDay(-1)
    End Sub

    Private Sub AddDay(ByVal iDay As Short)
        Dim iNy As Date
        ' Date.Parse throws if seekNy was set to text that is not a date.
        iNy = Date.Parse(d_Ny.Text)
        iNy = iNy.AddDays(iDay)
        ' Rewriting as yyyy-MM-dd normalizes the format, and the last day of a month rolls into
        ' the next month.
        d_Ny.Text = Format(iNy, "yyyy-MM-dd")

    End Sub

    Private Sub butt_Yes_MouseUpOver(ByVal oItem As TouchPro.MicroLabel) Handles butt_Yes.MouseUpOver
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub
End Class
