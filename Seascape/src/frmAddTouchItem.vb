' Dialog for editing a TouchItem's id, name and colours. The caller sets Mode, showId and oItem
' before showing it, and setting oItem copies the item's colours into the preview label. The two
' colour buttons share one colour dialog and change only that preview. Save checks the required
' text, writes the text and preview colours into oItem.oData, then raises SaveClick, where the
' handler can keep the dialog open by clearing the ByRef flag.
Imports XsClass
Public Class frmAddTouchItem

    Event SaveClick(ByVal saveMode As String, ByVal oData As TouchItem, ByRef dClose As Boolean)
    Dim _ShowId As Boolean = True


    ''' <summary>
    ''' Also shows or hides the id label and box, which decides whether the id is required on save.
    ''' </summary>
    Public Property showId() As Boolean
        Get
            Return _ShowId
        End Get
        Set(ByVal value As Boolean)
            _ShowId = value
            Me.lab_Id.Visible = value
            Me.text_Id.Visible = value
        End Set
    End Property

    Private Sub butt_Quit_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) _
        Handles butt_Quit.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
 
    Private _oItem As TouchItem
    Public Property oItem() As TouchItem
        Get
            Return _oItem
        End Get
        Set(ByVal value As TouchItem)
            _oItem = value
            Me.lab_Show.BackColor = _oItem.oData.getBackColor()
            Me.lab_Show.ForeColor = _oItem.oData.getForeColor()

        End Set
    End Property

    Private Sub butt_save_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
         Handles butt_save.Click
        ' The id must be non-blank only while it is shown.
        If Me.showId = True Then
            If Me.text_Id.Text.Trim = "" Then
                Me.text_Id.Focus() : Exit Sub
            End If
        End If
        If Me.text_Name.Text.Trim = "" Then
            Me.text_Name.Focus() : Exit Sub
        End If

        Me.oItem.oData.isUse = True
        ' When the id box is hidden, its current text is still written unchecked.
        Me.oItem.oData.Id = Me.text_Id.Text
        Me.oItem.oData.Name = Me.text_Name.Text
        Me.oItem.oData.setColor(Me.lab_Show.BackColor, Me.lab_Show.ForeColor)
        '* 回写数据
        Dim dClose As Boolean = True
        ' dClose starts True, so the form closes unless a handler sets it False.
        RaiseEvent SaveClick(Me.Mode, Me.oItem, dClose)
        If dClose = True Then Me.Close()
    End Sub

    Private _mode As String = "NEW"
    Public Property Mode() As String
        Get
            Return _mode
        End Get
        Set(ByVal value As String)
            _mode = value
            ' UCase makes "chg" match too; any value other than CHG or NEW leaves the id box as it
            ' was.
            Select Case UCase(_mode)
                Case "CHG"
                    Me.text_Id.Enabled = False
                Case "NEW"
                    Me.text_Id.Enabled = True
            End Select
        End Set
    End Property

    Private Sub frmAddTouchItem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Enter moves focus forward like Tab and is not passed on.
            System.Windows.Forms.SendKeys.Send(Chr(9))
            e.Handled = True
        End If
    End Sub

    Private Sub butt_SelectBackcolor_Click(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) _
        Handles butt_SelectBackcolor.Click
        Me.ColorD.Color = Me.lab_Show.BackColor
        ' The dialog result is ignored: on Cancel the colour stays at the seeded value, so the
        ' label is unchanged.
        Me.ColorD.ShowDialog()
        Me.lab_Show.BackColor = Me.ColorD.Color
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
        Handles Button1.Click
        Me.ColorD.Color = Me.lab_Show.ForeColor
        Me.ColorD.ShowDialog()
        Me.lab_Show.ForeColor = Me.ColorD.Color
    End Sub
End Class
