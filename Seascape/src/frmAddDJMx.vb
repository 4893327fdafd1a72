' Dialog for editing one DjSpItem. Typing in text_Sr opens a selector over dSpTab that fills the
' code, barcode, name and price boxes. Save copies those boxes into oItem and raises SaveClick
' with the current mode. oItem must be set before saving, because its setter loads the boxes and
' Save writes back into it.
Imports SelecterTools
Public Class frmAddDJMx
    '2012-01-13 将秤上添加的商品放到这里 08-27
    Public Event SaveClick(ByVal saveMode As String, ByRef dClose As Boolean)
    '选择工具帮助读取
    Public frmSelect As New selectTabFrmV2
    Public dSpTab As DataTable = Nothing
    Private Sub ShowTools()
        frmSelect.MeShown = False
        ' The method returns early when SetMeShow is already True, so configuration and
        ' ShowSelector run only while it is False.
        If frmSelect.SetMeShow = True Then
            Exit Sub
        Else
            frmSelect.SetMeShow = True
        End If
        frmSelect.O_form = Me
        frmSelect.oText = text_Sr
        frmSelect.dDataTab = dSpTab
        frmSelect.SetPageShow = True
        frmSelect.Setfields = "spno:100,bz:90,longmc:180,spgg:80,dw:20,bzbz1:80,mrcs:60,mrcsmc:100,flno:50,flnomc:10,Lsj:60"

        frmSelect.SetFilterMode = "LIKE"
        frmSelect.SetGetId = "1,2,3,4,5,6,7,8,9,10,11" '返回数据列
        ' The four controls line up by position with the four column numbers in GetValueNumber.
        frmSelect.SetValueControls = New Object() {text_Spno, text_Tm, text_longmc, text_Lsj}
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
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    Private _oItem As DjSpItem
    Public Property oItem() As DjSpItem
        Get
            Return Me._oItem
        End Get
        Set(ByVal value As DjSpItem)
            Me._oItem = value
            ' The setter reads the new item at once, so assigning Nothing fails here.
            text_Spno.Text = oItem.spno
            text_longmc.Text = oItem.longmc
        End Set
    End Property
    Private Sub butt_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_save.Click
        ' A blank code is not saved; focus returns to the search box instead.
        If text_Spno.Text.Trim = "" Then
            text_Sr.Focus()
        Else
            oItem.spno = text_Spno.Text
            oItem.longmc = text_longmc.Text
            ' Val turns non-numeric price text into 0.
            oItem.Lsj = Val(text_Lsj.Text)
            ' A SaveClick handler can set dClose to False to keep the dialog open.
            Dim dClose As Boolean = True
            RaiseEvent SaveClick(_mode, dClose)
            If dClose Then
                Me.Close()
            End If
        End If
    End Sub
    Private _mode As String = "NEW"
    Public Property Mode() As String
        Get
            Return Me._mode
        End Get
        Set(ByVal value As String)
            Me._mode = value
            ' Only "NEW" enables GInfo; any other mode string disables it.
            If Me._mode = "NEW" Then
                Me.GInfo.Enabled = True
            Else
                Me.GInfo.Enabled = False
            End If
        End Set
    End Property

    Private Sub frmAddDJMx_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control, the same as Tab.
            SendKeys.Send(vbTab)
        End If
    End Sub

    Private Sub text_Sr_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles text_Sr.KeyUp
        ShowTools()
    End Sub

End Class
