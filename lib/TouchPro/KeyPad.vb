Namespace TouchPro
    ''' <summary>
    ''' The body of the on-screen pads (NumKey, ControlKeyBoard): rows of MicroLabel keys that type
    ''' into ObjMe. A row lists its keys separated by "|"; "text=code" shows the text and sends the
    ''' SendKeys code instead. Rows share the height, the keys of a row its width.
    ''' </summary>
    Public MustInherit Class KeyPad
        Inherits UserControl

        Private ReadOnly sRows() As String
        Private _ObjMe As Control = Nothing

        Protected Sub New(ByVal sKeyRows() As String, ByVal oSize As Size)
            MyBase.New()
            sRows = sKeyRows
            For Each sRow As String In sRows
                For Each sKey As String In sRow.Split("|"c)
                    Dim oKey As New MicroLabel
                    Dim nAt As Integer = sKey.IndexOf("="c)
                    oKey.Text = If(nAt > 0, sKey.Substring(0, nAt), sKey)
                    If nAt > 0 Then oKey.Tag = sKey.Substring(nAt + 1)
                    oKey.TextAlign = ContentAlignment.MiddleCenter
                    oKey.BorderStyle = BorderStyle.FixedSingle
                    oKey.BackColor = Color.FromArgb(64, 64, 64)
                    oKey.ForeColor = Color.White
                    oKey.oldColor = oKey.BackColor
                    oKey.Cursor = Cursors.Hand
                    oKey.touchSendText = True
                    Me.Controls.Add(oKey)
                Next
            Next
            Me.Size = oSize
        End Sub

        ''' <summary>The box the keys type into.</summary>
        Public Property ObjMe() As Control
            Get
                Return _ObjMe
            End Get
            Set(ByVal value As Control)
                _ObjMe = value
                For Each oKey As MicroLabel In Me.Controls.OfType(Of MicroLabel)()
                    oKey.ObjMe = value
                Next
            End Set
        End Property

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim oArea As Rectangle = Me.DisplayRectangle
            Dim n As Integer = 0
            For nRow As Integer = 0 To sRows.Length - 1
                Dim nCount As Integer = sRows(nRow).Split("|"c).Length
                Dim nTop As Integer = oArea.Top + oArea.Height * nRow \ sRows.Length
                Dim nBottom As Integer = oArea.Top + oArea.Height * (nRow + 1) \ sRows.Length
                For nCol As Integer = 0 To nCount - 1
                    Dim nLeft As Integer = oArea.Left + oArea.Width * nCol \ nCount
                    Dim nRight As Integer = oArea.Left + oArea.Width * (nCol + 1) \ nCount
                    If n < Me.Controls.Count Then Me.Controls(n).SetBounds(nLeft + 1, nTop + 1, nRight - nLeft - 2, nBottom - nTop - 2)
                    n += 1
                Next
            Next
        End Sub
    End Class
End Namespace
