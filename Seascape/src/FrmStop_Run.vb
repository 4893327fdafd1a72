' Shows a grid of xs row counts grouped by sc and ny, and toggles two on/off flags, Xs and Gx,
' kept on disk as marker files in the WCF setup folder. On load the button states are read from
' those files, the grid is filled, and a timer refreshes the grid on each tick. Each Stop or Run
' click creates or deletes the matching marker, then re-reads the disk to set the buttons.
Imports MicrocodeShared
Public Class FrmStop_Run
    Private Sub InitData()
        Me.dg.AutoGenerateColumns = False
        Call SetEnabled()
        Call SelectData()
        Me.Timer1.Start()
    End Sub
    Private Sub SetEnabled()
        ' Either the .Ini or the .txt marker counts as stopped. For example, if only NoXs.txt
        ' exists, StopXs is disabled and RunXs is enabled.
        If System.IO.File.Exists(PPara.WcfSetupPath & "\NoXs.Ini") _
        Or System.IO.File.Exists(PPara.WcfSetupPath & "\NoXs.txt") Then
            Me.buttStopXs.Enabled = False
            Me.buttRunXs.Enabled = True
        Else
            Me.buttStopXs.Enabled = True
            Me.buttRunXs.Enabled = False
        End If
        If System.IO.File.Exists(PPara.WcfSetupPath & "\NoGx.Ini") _
        Or System.IO.File.Exists(PPara.WcfSetupPath & "\NoGx.txt") Then
            Me.buttStopGx.Enabled = False
            Me.buttRunGx.Enabled = True
        Else
            Me.buttStopGx.Enabled = True
            Me.buttRunGx.Enabled = False
        End If
    End Sub
    Private Sub SelectData()
        Dim tbl As DataTable
        ' The mode is set before every query, so each refresh reads the Seascape store.
        Acc.SetMode(IAccSqliteInterFace.E_SetMode.Seascape)
        tbl = Acc.GetDataTable("select [sc],[ny],count(*) as [count]  from xs " & _
                               "group by sc,ny order by sc,ny", "Table")
        ' Setting DataSource to Nothing first makes the grid rebind to the new table.
        Me.dg.DataSource = Nothing
        Me.dg.DataSource = tbl
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            ' The timer is paused during the query so ticks cannot overlap. Finally restarts it
            ' even after a failure, whose message is shown in labErr.
            Me.Timer1.Stop()
            Call SelectData()
        Catch ex As Exception
            Me.labErr.Text = ex.Message
        Finally
            Me.Timer1.Start()
        End Try

    End Sub
    Private Sub FrmStop_Run_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmStop_Run_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call InitData()
    End Sub

    Private Sub buttQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttQuit.Click
        ' The timer is stopped so no refresh runs while the form closes.
        Me.Timer1.Stop()
        Do While Not Me.Timer1.Enabled
            Exit Do
        Loop
        Me.Close()
    End Sub

    Private Sub buttStopXs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttStopXs.Click
        ' Creating NoXs.Ini is enough for SetEnabled to treat Xs as stopped.
        Call MicrocodeStrIoClass.GetS.WIni(PPara.WcfSetupPath & "\NoXs.Ini", "A", "A", "A")
        Call SetEnabled()
    End Sub

    Private Sub buttStopGx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttStopGx.Click
        Call MicrocodeStrIoClass.GetS.WIni(PPara.WcfSetupPath & "\NoGx.Ini", "A", "A", "A")
        Call SetEnabled()
    End Sub

    Private Sub buttRunXs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttRunXs.Click
        ' Both marker spellings are deleted, because either one alone keeps Xs stopped.
        If System.IO.File.Exists(PPara.WcfSetupPath & "\NoXs.Ini") Then
            Kill(PPara.WcfSetupPath & "\NoXs.Ini")
        End If
        If System.IO.File.Exists(PPara.WcfSetupPath & "\NoXs.txt") Then
            Kill(PPara.WcfSetupPath & "\NoXs.txt")
        End If
        Call SetEnabled()
    End Sub

    Private Sub buttRunGx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttRunGx.Click
        ' Same two-file removal as for Xs, applied to the Gx markers.
        If System.IO.File.Exists(PPara.WcfSetupPath & "\NoGx.Ini") Then
            Kill(PPara.WcfSetupPath & "\NoGx.Ini")
        End If
        If System.IO.File.Exists(PPara.WcfSetupPath & "\NoGx.txt") Then
            Kill(PPara.WcfSetupPath & "\NoGx.txt")
        End If
        Call SetEnabled()
    End Sub
End Class
