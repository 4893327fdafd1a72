''' <summary>
''' A tile control that displays one TouchItemData entry and turns clicks into events. Setting oData
''' stores the entry and calls setValue to redraw. With no data or an unused entry, only the add
''' button shows on grey styling; a used entry shows the delete and change buttons with its own
''' colours and text. Every click raises ItemClick before any button-specific event, so a handler
''' can track which tile is current before acting on it. Clear marks the entry unused and redraws
''' it.
''' </summary>
Public Class TouchItem
    Event ItemClick(ByVal oData As TouchItem)
    Event AddClick(ByVal oItem As TouchItem)
    Event delClick(ByVal oItem As TouchItem)
    Event ChgClick(ByVal oItem As TouchItem)
    Private _isSelected As Boolean = False
    ''' <summary>
    ''' The setter only repaints the tile (blue when selected, transparent otherwise). It raises no
    ''' event and does not touch oData.
    ''' </summary>
    Public Property isSelected() As Boolean
        Get
            Return _isSelected
        End Get
        Set(ByVal value As Boolean)
            _isSelected = value
            If value = True Then
                Me.BackColor = Color.Blue
            Else
                Me.BackColor = Color.Transparent
            End If

        End Set
    End Property

    Private _oData As TouchItemData = Nothing
    Public Property oData() As TouchItemData
        Get
            Return _oData
        End Get
        Set(ByVal value As TouchItemData)
            _oData = value
            setValue()
        End Set
    End Property
    ''' <summary>
    ''' Redraws the tile from _oData. When _oData is Nothing, only button visibility changes, and
    ''' the label keeps whatever text and colours it had before.
    ''' </summary>
    Public Sub setValue()
        If _oData Is Nothing Then
            butt_Del.Visible = False
            butt_Chg.Visible = False
            butt_Add.Visible = True
        Else
            If oData.isUse = True Then
                Dim ps As String = ""
                butt_Del.Visible = True
                butt_Chg.Visible = True
                butt_Add.Visible = False
                lab_Info.BackColor = oData.getBackColor
                lab_Info.ForeColor = oData.getForeColor
                P_Tool.BackColor = Color.FromArgb(0, 64, 0)
                lab_Info.Text = oData.Id & vbCrLf & _
                                oData.Name
                ' ps is used only by the Other branch below. When Other is blank, the label keeps
                ' the Id/Name text set above, even if spno is filled.
                If oData.spno.Trim <> "" Then
                    ps = oData.spno
                Else
                    ps = oData.Id
                End If
                ' For example, spno "", Id "12", Name "Tea" and Other "5" give the label "12",
                ' "Tea" and "(5)" on three lines.
                If oData.Other.Trim <> "" Then
                    lab_Info.Text = ps & vbCrLf & _
                                    oData.Name & vbCrLf & _
                                    "(" & oData.Other & ")"
                End If
                ' This check runs last, so it overrides both layouts above. The comparison ignores
                ' case.
                If UCase(oData.spno) = "PAGE" Then
                    lab_Info.Text = oData.Name
                End If
            Else
                butt_Del.Visible = False
                butt_Chg.Visible = False
                butt_Add.Visible = True
                lab_Info.BackColor = Color.Gray
                lab_Info.ForeColor = Color.White

                P_Tool.BackColor = Color.FromArgb(64, 64, 64)
                lab_Info.Text = "添加一个"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only isUse is cleared, and on the caller's own TouchItemData object. Id, Name and the
    ''' colours stay in place, so the tile falls back to the unused layout.
    ''' </summary>
    Public Sub Clear()

        If _oData Is Nothing Then Exit Sub
        oData.isUse = False
        setValue()
    End Sub

    Private Sub lab_Info_Click(sender As System.Object, e As System.EventArgs) Handles lab_Info.Click
        RaiseEvent ItemClick(Me)
    End Sub

    ''' <summary>
    ''' ItemClick is raised before AddClick on purpose, so selection handlers run before the add
    ''' action.
    ''' </summary>
    Private Sub butt_Add_Click(sender As System.Object, e As System.EventArgs) Handles butt_Add.Click
        RaiseEvent ItemClick(Me)
        RaiseEvent AddClick(Me)
    End Sub

    Private Sub butt_Del_Click(sender As System.Object, e As System.EventArgs) Handles butt_Del.Click
        RaiseEvent ItemClick(Me)
        RaiseEvent delClick(Me)
    End Sub

    Private Sub P_Tool_Click(sender As System.Object, e As System.EventArgs) Handles P_Tool.Click
        RaiseEvent ItemClick(Me)
    End Sub

    Private Sub butt_Chg_Click(sender As System.Object, e As System.EventArgs) Handles butt_Chg.Click
        RaiseEvent ItemClick(Me)
        RaiseEvent ChgClick(Me)
    End Sub
End Class
Public Class TouchItemData
    Public Id As String = ""
    Public spno As String = ""
    Public Name As String = ""
    Public Other As String = ""
    ''' <summary>
    ''' No method shown here sets Index, so it stays -1 unless a caller assigns it.
    ''' </summary>
    Public Index As Integer = -1
    Public isUse As Boolean = False
    Public colorstring As String = ""
    ''' <summary>
    ''' spno, colorstring and Index are left unchanged.
    ''' </summary>
    Public Sub clearMe()
        Id = ""
        Name = ""
        Other = ""
        isUse = False
    End Sub
    Public Sub covertFromSpGroup(dRow As System.Data.DataRow)
        Id = dRow("Id").ToString
        Name = dRow("mc").ToString
        colorstring = dRow("other1").ToString
        isUse = True

    End Sub
    ''' <summary>
    ''' colorstring holds "R,G,B;R,G,B", back colour first. For example, "255,0,0;0,0,0" yields red.
    ''' Green is returned when there is no ';', when there are fewer than three parts, or when
    ''' FromArgb rejects a value outside 0 to 255.
    ''' </summary>
    Public Function getBackColor() As Color
        If colorstring.Trim = "" Then Return Color.Green
        If colorstring.Split(";").Length <= 1 Then Return Color.Green
        Try
            Dim ips() As String = colorstring.Split(";")(0).Split(",")
            Return Color.FromArgb(Val(ips(0)), Val(ips(1)), Val(ips(2)))
        Catch ex As Exception
            Return Color.Green
        End Try
    End Function
    ''' <summary>
    ''' Same format as getBackColor, but reads the part after the first ';'. White is the fallback.
    ''' </summary>
    Public Function getForeColor() As Color
        If colorstring.Trim = "" Then Return Color.White
        If colorstring.Split(";").Length <= 1 Then Return Color.White
        Try
            Dim ips() As String = colorstring.Split(";")(1).Split(",")
            Return Color.FromArgb(Val(ips(0)), Val(ips(1)), Val(ips(2)))
        Catch ex As Exception
            Return Color.White
        End Try
    End Function
    ''' <summary>
    ''' Writes the format that getBackColor and getForeColor parse. Alpha is dropped.
    ''' </summary>
    Public Sub setColor(ByVal bColor As Color, ByVal fColor As Color)
        colorstring = bColor.R.ToString & "," & bColor.G.ToString & "," & bColor.B.ToString
        colorstring &= ";" & fColor.R.ToString & "," & fColor.G.ToString & "," & fColor.B.ToString
    End Sub

    Public Sub CovertFromSpGroupMx(dRow As System.Data.DataRow)
        spno = dRow("spno").ToString
        Id = dRow("Id").ToString
        Name = dRow("longmc").ToString
        Other = dRow("jg").ToString
        colorstring = dRow("other1").ToString
        isUse = True
    End Sub

    ''' <summary>
    ''' Name comes from other2 here, and Other is left as it was. setValue shows only Name when spno
    ''' is "PAGE".
    ''' </summary>
    Public Sub CovertFromSpGroupMx_Page(dRow As System.Data.DataRow)
        spno = dRow("spno").ToString
        Id = dRow("Id").ToString
        Name = dRow("other2").ToString
        colorstring = dRow("other1").ToString
        isUse = True
    End Sub
End Class
