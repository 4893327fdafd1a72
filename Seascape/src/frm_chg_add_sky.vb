Option Explicit On

Imports XsClass
Imports DbFactory
Imports ParaInfoClass
Public Class frm_Chg_Add_Sky
    ''' <summary>
    ''' Defaults to "CHG". Load uses the change layout only for "CHG" and the add layout for
    ''' anything else. Save runs the add-only checks only for "ADD", and treats any value other than
    ''' "CHG" as add for the password.
    ''' </summary>
    Private _ChgMode As String = "CHG"
    Private _SkyInfo As SkyCodeInfo

    Public Property ChgMode() As String
        Get
            Return _ChgMode
        End Get
        Set(ByVal value As String)
            _ChgMode = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this property also fills the code and name boxes and picks a role button. The form's
    ''' controls and a non-null skyState must already exist, because Trim is called on it.
    ''' </summary>
    Public Property SkyInfo() As SkyCodeInfo
        Get
            Return _SkyInfo
        End Get
        Set(ByVal value As SkyCodeInfo)
            _SkyInfo = value
            text_Bh.Text = _SkyInfo.SkyId
            text_mc.Text = _SkyInfo.Skymc

            ' Only a trimmed state of exactly "管理者" selects rab_Gm; any other value, empty
            ' included, selects rab_Sk.
            If _SkyInfo.skyState.Trim = "管理者" Then
                rab_Gm.Checked = True
            Else
                rab_Sk.Checked = True
            End If
        End Set
    End Property

    Private Sub frm_Chg_Add_Sky_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is turned into Tab so the user can step through the fields from the keyboard.
        If e.KeyChar = Chr(13) Then
            System.Windows.Forms.SendKeys.Send(vbTab)
            e.Handled = True
        End If
        If e.KeyChar = Chr(27) Then '/27是Esc键
            Me.Close()
        Else
        End If
    End Sub

    Private Sub frm_Chg_Add_Sky_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '**************************************************************************************
        If ChgMode = "CHG" Then
            '***********==修改收款员资料*************************************************************	
            text_Bh.ReadOnly = True
            ' In change mode the code stays fixed because Save uses it, with Sc and Skj, as the
            ' key of the row to update.
            text_Bh.BackColor = Color.Black
            text_Bh.TabStop = False
            text_mc.SelectAll()
            text_mc.Focus()
            text_OldPassword.Visible = True
            lab_OldPassword.Visible = True
            lab_newPassword.Text = "新密码:"
        Else
            '****************************添加收款员资料
            text_Bh.ReadOnly = False
            text_Bh.BackColor = Color.FromArgb(64, 64, 64)
            text_Bh.TabStop = True

            text_Bh.Focus()
            text_OldPassword.Visible = False
            lab_OldPassword.Visible = False
            lab_newPassword.Text = "设置密码:"
        End If
    End Sub

    Private Sub butt_Quit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_Quit.Click
        Me.Close()
    End Sub


    Private Sub butt_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_Save.Click
        Save()
    End Sub

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal, e.g. O'Neil becomes
    ''' O''Neil.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub Save()
        ' Each check shows a message, focuses the box in question and returns before any database
        ' call, so the later checks run only if this one passes.
        If text_Bh.Text.Trim = "" Then
            ShowVipFormFix("收款员设置", "请输入收款员编号", "", False)
            text_Bh.Focus()
            Return
        End If
        ' Only a minimum of four trimmed characters is enforced, so "12345" also passes.
        If text_Bh.Text.Trim.Length < 4 Then
            ShowVipFormFix("收款员设置", "请输入4位数的收款员编号 ", "", False)
            text_Bh.SelectAll()
            text_Bh.Focus()
            Return
        End If

        Dim sky_State As String = ""
        If rab_Gm.Checked Then
            sky_State = "管理者"
        Else
            sky_State = ""
        End If


        '***
        If ChgMode = "ADD" Then
            If text_mc.Text.Trim = "" Then
                ShowVipFormFix("添加收款员", "收款员名称必须输入", "", False)
                text_mc.Focus()
                Return
            End If

            If text_newPassword.Text.Trim = "" Then
                ShowVipFormFix("添加收款员", "新添加的收款员,必须输入密码", "", False)
                text_newPassword.Focus()
                Return
            End If
            ' The duplicate check uses the same Sc and Skj scope as the save. A result of "Y"
            ' means a row with this code already exists.
            Dim isExist As String = Acc.RunOneOne("SELECT 'Y' FROM sky  WHERE sc='" & SqlText(SkyInfo.Sc) & "' And skj ='" & SqlText(SkyInfo.Skj) & "' and sky='" & SqlText(text_Bh.Text.Trim) & "'", "V")
            If isExist = "Y" Then
                ShowVipFormFix("添加收款员", "收款员编号已经存在!!", "", False)
                text_Bh.SelectAll()
                text_Bh.Focus()
                Return
            End If

        End If
        '**
        SkyInfo.SkyId = text_Bh.Text.Trim
        ' This one WHERE clause keys the password lookup, the existence check and the update, so
        ' all three address the same row.
        Dim find_Str As String = " WHERE sc='" & SqlText(SkyInfo.Sc) & "' And skj ='" & SqlText(SkyInfo.Skj) & "' and sky='" & SqlText(SkyInfo.SkyId) & "'"
        Dim OldPsw As String = Acc.RunOneOne("SELECT password1 FROM sky " & find_Str, "V")
        ' An empty stored password falls back to the code. For code 0001 with no password, the
        ' user must type 0001 as the old password.
        If OldPsw.Trim = "" Then '密码为空的时候使用收款员号码 
            OldPsw = SkyInfo.SkyId
        End If

        '*****修改收款员***************************
        If ChgMode = "CHG" Then
            ' A blank new password keeps the current value. If the stored password was empty, the
            ' code itself is saved as password1.
            If Not text_newPassword.Text.Trim = "" Then
                If Not text_OldPassword.Text.Trim = OldPsw Then
                    ShowVipFormFix("密码错误", "原密码不正确,不能更改密码", "", False)
                    text_OldPassword.Focus()
                    text_OldPassword.SelectAll()
                    Return
                End If
                OldPsw = text_newPassword.Text.Trim
            End If
        Else
            '***添加收款员**
            OldPsw = text_newPassword.Text.Trim
        End If

        SkyInfo.Skymc = text_mc.Text
        SkyInfo.Password = OldPsw
        SkyInfo.skyState = sky_State

        ' chgdate appears only in the insert; the update leaves it unchanged.
        Dim NowDate As String = Format(Date.Now, "yyyy-MM-dd") '2006-09-16
        Dim SelectSql As String = "SELECT 'Y' FROM sky " & find_Str '记录是否存在的语句
        Dim UpSql As String = "update sky set skymc='" & SqlText(SkyInfo.Skymc) & "',password1='" & SqlText(SkyInfo.Password) & "',skystate='" & sky_State & "'" & find_Str '当记录存在的时候
        Dim AddSql As String = String.Format("insert into sky (sc,skj,sky,skymc,password1,chgdate,skystate) values" & " ('{0}','{1}','{2}','{3}','{4}','{5}','{6}')", SqlText(SkyInfo.Sc), SqlText(SkyInfo.Skj), SqlText(SkyInfo.SkyId), SqlText(SkyInfo.Skymc), SqlText(SkyInfo.Password), NowDate, sky_State)

        Try
            ' The form closes with DialogResult OK only when this call returns without an
            ' exception. On an exception the error is shown and the form stays open with its
            ' input.
            Acc.CheckAndRun(SelectSql, UpSql, AddSql)
            DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' A single handler serves all four boxes. sender is typed Object, so SelectAll is resolved at
    ''' run time.
    ''' </summary>
    Private Sub text_Bh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles text_mc.GotFocus, text_Bh.GotFocus, text_OldPassword.GotFocus, text_newPassword.GotFocus
        sender.selectall()
    End Sub


End Class
