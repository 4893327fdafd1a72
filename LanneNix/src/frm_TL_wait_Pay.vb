' Shows a waiting form while a payment is confirmed by repeated status queries. The caller assigns
' WOP, which fills the amount, order and transaction labels, and then shows the form. Load starts
' the clock timer and runs the first query at once, and each later Timer1 tick runs another. A
' result of OK, a CL:, CA: or FL: prefix, or too many pending results closes the form; any other
' result raises the count and re-arms Timer1. FormClosing pushes the count past the limit and
' stops both timers, so no query restarts after close.
Imports smartOneLight.CommClass
Imports smartOneLight.easymsg
Imports JsonClass

Public Class frm_TL_wait_Pay
    ''' <summary>
    ''' Assigning this field directly skips the label updates that the WOP property setter performs.
    ''' </summary>
    Public _WOP As LordaTro_Pay = Nothing
    Public oReturn_Pay As LordaTro_Return = Nothing
    ''' <summary>
    ''' The setter reads trxamt, reqsn and authcode right away, so Value must not be Nothing. It
    ''' should be set before Load, because RunWait calls seek on _WOP.
    ''' </summary>
    Public Property WOP() As LordaTro_Pay
        Get
            Return _WOP
        End Get
        Set(ByVal Value As LordaTro_Pay)
            _WOP = Value
            ' trxamt is in hundredths, so "1250" gives 12.5, which the Je setter shows as 12.50.
            Je = Val(_WOP.trxamt) / 100
            OD = _WOP.reqsn
            auth_code = _WOP.authcode
        End Set
    End Property

    ''' <summary>
    ''' The default of -1 matches no key code, so only Escape cancels unless the caller sets this.
    ''' </summary>
    Public CancKeyNum As Integer = -1
    ''' <summary>
    ''' Overwritten with the interpreted result of every query, so after close it holds the last
    ''' outcome text.
    ''' </summary>
    Public sReturn As String = "放弃"
    ''' <summary>
    ''' Counts pending results, starting at 1. Five pending results raise it to 6, and the sixth
    ''' then meets _MaxSeekTime and closes the form.
    ''' </summary>
    Private _SeekTime As Integer = 1
    Private _MaxSeekTime As Integer = 6
    Private nTime As Integer = 0
    Private _Je As Decimal = 0
    ''' <summary>
    ''' Set when the form object is constructed, so the elapsed time shown covers the span from
    ''' construction, not from the first query.
    ''' </summary>
    Private dFirstTime As DateTime = Date.Now()

    Public Property Je() As Decimal
        Get
            Return _Je
        End Get
        Set(ByVal Value As Decimal)
            _Je = Value
            ' The format keeps at least one integer digit and two decimals, so 0.5 shows as 0.50.
            Me.text_Je.Text = "支付金额:" & Format(_Je, "########0.00") & "元"
        End Set
    End Property
    Private _OD As String = ""
    Public Property OD() As String
        Get
            Return _OD
        End Get
        Set(ByVal Value As String)
            _OD = Value
            Me.text_OD.Text = "订单号:" & _OD
        End Set
    End Property
    Private _auth_code As String = ""
    Public Property auth_code() As String
        Get
            Return _auth_code
        End Get
        Set(ByVal Value As String)
            _auth_code = Value
            Me.text_TD.Text = "交易号:" & _auth_code
        End Set
    End Property
    Private _UD As String = ""
    Public Property UD() As String
        Get
            Return _UD
        End Get
        Set(ByVal Value As String)
            _UD = Value
            Me.text_UD.Text = "买家号:" & _UD
        End Set
    End Property
    Private _Op_ID As String = ""
    Public Property Op_ID() As String
        Get
            Return _Op_ID
        End Get
        Set(ByVal Value As String)
            _Op_ID = Value
        End Set
    End Property
    Public oReturn As String = ""

    Private Sub CancWait(Optional ByVal dForceClose As Boolean = False)

        ' Stop clears Enabled, so this loop normally runs once.
        Do While Timer1.Enabled = True
            Timer1.Stop()
        Loop
        If dForceClose = False Then
            If MessageBox.Show("是否放弃并撤销此单???", "WFT", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
            Else
                Timer1.Start()
                Exit Sub
            End If
        End If
        sReturn = "用户放弃等待...,请查看顾客手机支付成功的信息"

        Me.Close()

    End Sub
    Private Sub Canc_Wait()

    End Sub
    Private Sub RunWait()

        Try
            ' Stopping first keeps a tick from starting a nested query while DoEvents pumps
            ' messages below.
            Timer1.Stop()

            Dim oReturn As String = ""
            Dim scg As String = ""

            Dim dc As System.TimeSpan = Date.Now.Subtract(dFirstTime)
            ' Each millisecond is 10000 TimeSpan ticks. The Double elapsed value is converted to
            ' Long on the way in.
            Dim sTime As String = GetPlayTime(dc.TotalMilliseconds, 10000)
            nTime = nTime + 1
            Canc_Wait()
            ' If _WOP is Nothing or the query throws, the Catch shows the message and the Finally
            ' still re-arms the timer.
            oReturn_Pay = _WOP.seek(OD, True)
            sReturn = LordaTro_Tools.get_Return_Pay_Over("SEEK", oReturn_Pay)
            ' Pumps messages so the status label repaints before the next step.
            Application.DoEvents()
            Me.text_TS.Text = Format(DateTime.Now(), "HH:mm:ss") & "(" & nTime.ToString & ")耗时:" & sTime & vbNewLine & sReturn
            Application.DoEvents()
            Select Case sReturn
                Case "OK"
                    LordaTro_Tools.WriteTLPay("等待买家付款成功:OD:" & OD & " auth_code:" & auth_code & " UD:" & UD & " Je:" & Je.ToString & " Op_ID:" & Op_ID)
                    Me.Close()

                Case Else
                    ' Only the first three characters are compared, and Mid tolerates a shorter
                    ' string.
                    If Mid(sReturn, 1, 3) = "CL:" Then
                        Me.text_TS.Text = "支付出现【错误】【5】秒钟关闭!!" & vbNewLine & sReturn
                        Application.DoEvents()
                        ' The message is painted first so it stays visible while Sleep blocks the
                        ' UI thread for five seconds.
                        System.Threading.Thread.Sleep(5000)
                        LordaTro_Tools.WriteTLPay("交易已经关闭可能是超时:OD:" & OD & " auth_code:" & auth_code & " UD:" & UD & " Je:" & Je.ToString & " Op_ID:" & Op_ID & " 返回" & sReturn)
                        Me.Close()
                    ElseIf Mid(sReturn, 1, 3) = "CA:" Then
                        Me.text_TS.Text = "支付【未完成】【5】秒钟关闭!!" & vbNewLine & sReturn
                        Application.DoEvents()
                        System.Threading.Thread.Sleep(5000)
                        LordaTro_Tools.WriteTLPay("支付【未完成】:OD:" & OD & " auth_code:" & auth_code & " UD:" & UD & " Je:" & Je.ToString & " Op_ID:" & Op_ID & " 返回" & sReturn)
                        Me.Close()
                    ElseIf Mid(sReturn, 1, 3) = "FL:" Then
                        Me.text_TS.Text = "支付【失败】【5】秒钟关闭!!" & vbNewLine & sReturn
                        Application.DoEvents()
                        System.Threading.Thread.Sleep(5000)
                        LordaTro_Tools.WriteTLPay("支付【失败】:OD:" & OD & " auth_code:" & auth_code & " UD:" & UD & " Je:" & Je.ToString & " Op_ID:" & Op_ID & " 返回" & sReturn)
                        Me.Close()
                    ElseIf _SeekTime >= _MaxSeekTime Then
                        Me.text_TS.Text = "查询次数过多超过[" & _MaxSeekTime.ToString & "次]支付【5】秒钟后撤销!!"
                        Application.DoEvents()
                        System.Threading.Thread.Sleep(5000)
                        LordaTro_Tools.WriteTLPay("查询次数过多:OD:" & OD & " auth_code:" & auth_code & " UD:" & UD & " Je:" & Je.ToString & " Op_ID:" & Op_ID & " 返回" & sReturn)
                        Me.Close()
                    Else
                        _SeekTime = _SeekTime + 1
                    End If
            End Select

        Catch ex As Exception
            Me.text_TS.Text = ex.Message
        Finally
            ' Polling resumes only while _SeekTime does not exceed _MaxSeekTime. An exception skips the
            ' increment, so failed queries are retried without counting toward the limit.
            If _SeekTime <= _MaxSeekTime Then
                Timer1.Start()
            End If
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        RunWait()
    End Sub


    Private Sub butt_Canc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Canc_Wait()
    End Sub

    Private Sub frm_wait_Pay_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Close is called from inside RunWait, so raising the count above the limit stops its
        ' Finally from restarting Timer1 after the form closes.
        _SeekTime = _MaxSeekTime + 1
        Do While Timer1.Enabled = True
            Timer1.Stop()
        Loop
        Do While Timer2.Enabled = True
            Timer2.Stop()
        Loop
    End Sub

    Private Sub frm_wait_Pay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Or evaluates both sides, which does no harm here. Marking the key handled keeps it from
        ' being processed further before the close.
        If e.KeyCode = CancKeyNum Or e.KeyCode = Keys.Escape Then
            e.Handled = True
            Canc_Wait()
            Me.Close()
        End If
    End Sub

    Private Sub frm_wait_Pay_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Timer2.Start()
        InitData()
    End Sub


    Private Sub InitData()
        RunWait()
    End Sub

    Private Sub MouseDown_Move(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown, Me.MouseDown, p_All.MouseDown, p_Bottom.MouseDown, p_Title.MouseDown, lab_Bottom.MouseDown, lab_Title.MouseDown, text_Je.MouseDown, text_OD.MouseDown, text_TD.MouseDown, text_TS.MouseDown, text_UD.MouseDown, pic_Logo.MouseDown
        ' A press on the form or on any listed panel, label or text control passes the form's
        ' window handle here.
        LordaTro_Tools.DropForm_No_Title(Me.Handle)

    End Sub

    ''' <summary>
    ''' For example, 65250 ms times 10000 gives 652,500,000 ticks, which is 1分钟5秒250毫秒.
    ''' </summary>
    Function GetPlayTime(ByVal nTime2 As Long, Optional ByVal nBs As Integer = 10000) As String

        ' Zero or negative input returns an empty string instead of a duration.
        If nTime2 <= 0 Then Return ""
        '把毫秒换算成时间类型 
        Dim ts As New TimeSpan(nTime2 * nBs)
        Dim s As String = ""
        ' Each part is appended only when it is non-zero, so 2 hours and 3 seconds becomes 2小时3秒,
        ' with no minutes part.
        If ts.Days > 0 Then s = s & (ts.Days).ToString & "天"
        If ts.Hours > 0 Then s = s & (ts.Hours).ToString & "小时"
        If ts.Minutes > 0 Then s = s & (ts.Minutes).ToString & "分钟"
        If ts.Seconds > 0 Then s = s & (ts.Seconds).ToString & "秒"
        If ts.Milliseconds > 0 Then s = s & (ts.Milliseconds).ToString & "毫秒"
        Return s
    End Function

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Refreshes the clock label on each Timer2 tick. Timer2 is started in Load and stopped in
        ' FormClosing.
        Me.lab_Timer.Text = "查询等待:" & Format(DateTime.Now(), "yyyy-MM-dd HH:mm:ss")
    End Sub
End Class
