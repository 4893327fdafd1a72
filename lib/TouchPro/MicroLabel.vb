Imports System.ComponentModel

Namespace TouchPro
    ''' <summary>
    ''' A label used as a touch button: it takes clickColor while pressed, gets oldColor back on
    ''' release, and raises MouseUpOver only when the release lands inside it. With touchSendText
    ''' it types its text (or the SendKeys code in its Tag) into ObjMe.
    ''' </summary>
    Public Class MicroLabel
        Inherits Label

        Public Event MouseUpOver(ByVal oItem As MicroLabel)

        Public Property clickColor As Color = Color.Red
        ''' <summary>BackColor given back on release.</summary>
        Public Property oldColor As Color
        Public Property ObjMe As Control = Nothing
        Public Property touchSendText As Boolean = False

        Public Sub New()
            MyBase.New()
            oldColor = Me.BackColor
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Me.BackColor = clickColor
            ' Paints the press colour at once, before the handlers run.
            Me.Refresh()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            Me.BackColor = oldColor
            MyBase.OnMouseUp(e)
            ' Releasing outside the label cancels the press.
            If Not Me.ClientRectangle.Contains(e.Location) Then Exit Sub
            If touchSendText AndAlso ObjMe IsNot Nothing Then
                Dim sKey As String = TryCast(Me.Tag, String)
                If String.IsNullOrEmpty(sKey) Then sKey = Me.Text
                SendText(ObjMe, sKey)
            End If
            RaiseEvent MouseUpOver(Me)
        End Sub

        ''' <summary>
        ''' Text goes into a text box at its caret, so TextChanged runs; a SendKeys code such as
        ''' {ENTER} or {BACKSPACE} is sent as a keystroke, so the box's KeyDown handlers see it.
        ''' </summary>
        Private Shared Sub SendText(ByVal oObj As Control, ByVal sKey As String)
            oObj.Focus()
            Dim oBox As TextBoxBase = TryCast(oObj, TextBoxBase)
            If oBox IsNot Nothing AndAlso Not sKey.StartsWith("{") Then
                oBox.SelectedText = sKey
            Else
                SendKeys.Send(sKey)
            End If
        End Sub
    End Class
End Namespace
