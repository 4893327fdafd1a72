''' <summary>
''' Edits one TouchItem: the product code, name and price fields are filled either from the assigned
''' item or from a pop-up selector over dSpTab, and the label's back and fore colours come from a
''' colour dialog. The caller must assign oItem before the form is used, since both the setter and
''' the save handler read oItem.oData. Saving copies the fields back into that object, gives it a
''' new Guid in NEW mode, and raises SaveClick. The caller can set dClose to False to keep the form
''' open. Setting Mode enables GInfo only for "NEW".
''' </summary>
Public Class frmAddTouchMx
    Public Event SaveClick(ByVal saveMode As String, ByVal oData As TouchItem, ByRef dClose As Boolean)
    Public frmSelect As New SelecterTools.selectTabFrmV2
    Public dSpTab As DataTable = Nothing
    '弹出式选择匹配框
    Private Sub ShowTools()
        frmSelect.MeShown = False
        ' Once SetMeShow is True, later key-ups skip the setup below, so the selector is
        ' configured only while it is False.
        If frmSelect.SetMeShow = True Then Exit Sub
        frmSelect.SetMeShow = True
        frmSelect.O_form = Me
        frmSelect.oText = Me.text_Sr
        frmSelect.dDataTab = dSpTab
        frmSelect.SetPageShow = True
        frmSelect.Setfields = "spno:100,bz:90,longmc:180,spgg:80,dw:20,bzbz1:80,mrcs:60,mrcsmc:100,flno:50,flnomc:10,Lsj:60"
        frmSelect.SetFilterMode = "LIKE"
        frmSelect.SetGetId = "1,2,3,4,5,6,7,8,9,10,11"
        frmSelect.SetValueControls = New Object() {Me.text_Spno, Me.text_Tm, Me.text_longmc, Me.text_Lsj}
        ' These numbers match positions 1, 2, 3 and 11 of the Setfields list (spno, bz, longmc,
        ' Lsj), paired in order with the four controls above.
        frmSelect.GetValueNumber = New Integer() {1, 2, 3, 11}
        frmSelect.SetFilter = "Y"
        frmSelect.Height = 200
        frmSelect.SetSqlRun = "DataSet"
        frmSelect.ShowMe()
        frmSelect.FormFocus = True
        frmSelect.ShowSelector()
        frmSelect.MeShown = True
    End Sub

    Private Sub butt_Quit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_Quit.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private _oItem As TouchItem
    Public Property oItem() As TouchItem
        Get
            Return _oItem
        End Get
        Set(ByVal value As TouchItem)
            ' The backing field is set first because the lines below read it back through the
            ' property; assigning Nothing would fail on oData.
            _oItem = value
            text_Spno.Text = oItem.oData.spno
            text_longmc.Text = oItem.oData.Name
            text_Lsj.Text = oItem.oData.Other
            lab_Show.BackColor = _oItem.oData.getBackColor
            lab_Show.ForeColor = _oItem.oData.getForeColor

        End Set
    End Property

    Private Sub butt_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_save.Click
        ' A blank code blocks saving and sends the user to the search box to pick a product.
        If text_Spno.Text.Trim = "" Then
            Me.text_Sr.Focus()
            Exit Sub
        End If
        Me.oItem.oData.isUse = True
        Me.oItem.oData.spno = Me.text_Spno.Text
        Me.oItem.oData.Name = text_longmc.Text
        ' Val keeps only a leading number: "12.5abc" is stored as "12.5", and "abc" as "0".
        Me.oItem.oData.Other = Val(Me.text_Lsj.Text).ToString
        oItem.oData.setColor(lab_Show.BackColor, lab_Show.ForeColor)
        ' Compared without regard to case, so only new items get a fresh Id and edits keep theirs.
        If UCase(_mode) = "NEW" Then
            Me.oItem.oData.Id = Guid.NewGuid.ToString
        End If
        ' Passed ByRef so a SaveClick handler can veto closing.
        Dim dClose As Boolean = True
        RaiseEvent SaveClick(_mode, oItem, dClose)
        If dClose = True Then
            Me.Close()
        End If

    End Sub
    Private _mode As String = "NEW"
    Property Mode() As String
        Get
            Return _mode
        End Get
        Set(ByVal value As String)
            _mode = value
            If _mode = "NEW" Then
                GInfo.Enabled = True
            Else
                GInfo.Enabled = False
            End If
        End Set
    End Property

    Private Sub frmAddTouchItem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter moves focus to the next control instead of acting on the current one.
        If e.KeyChar = Chr(13) Then
            SendKeys.Send(vbTab)
            e.Handled = True
        End If
    End Sub

    Private Sub text_Sr_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles text_Sr.KeyUp
        ShowTools()
    End Sub

    Private Sub butt_SelectBackcolor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_SelectBackcolor.Click
        ColorD.Color = lab_Show.BackColor
        ' If the dialog is cancelled, Color still holds the preset value, so the colour stays as
        ' it was.
        ColorD.ShowDialog()
        lab_Show.BackColor = ColorD.Color


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ColorD.Color = lab_Show.ForeColor
        ColorD.ShowDialog()
        lab_Show.ForeColor = ColorD.Color

    End Sub
End Class
