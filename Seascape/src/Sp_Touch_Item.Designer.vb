<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sp_Touch_Item
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写释放以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lab_Show = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lab_Show
        '
        Me.lab_Show.BackColor = System.Drawing.Color.Transparent
        Me.lab_Show.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lab_Show.Location = New System.Drawing.Point(0, 0)
        Me.lab_Show.Name = "lab_Show"
        Me.lab_Show.Size = New System.Drawing.Size(147, 84)
        Me.lab_Show.TabIndex = 0
        Me.lab_Show.Text = "商品"
        Me.lab_Show.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Sp_Touch_Item
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.lab_Show)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ForeColor = System.Drawing.Color.White
        Me.Name = "Sp_Touch_Item"
        Me.Size = New System.Drawing.Size(147, 84)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lab_Show As System.Windows.Forms.Label

End Class
