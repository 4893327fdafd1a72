<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainMenuGroup
    Inherits GroupTools.IGroupI

    'Form 重写 Dispose，以清理组件列表。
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

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainMenuGroup))
        Me.SuspendLayout()
        '
        'MainMenuGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Name = "MainMenuGroup"
        Me.OpaCity = CType(150, Short)
        Me.SelectBorderColor = System.Drawing.Color.White
        Me.SelectColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SelectImage = CType(resources.GetObject("$this.SelectImage"), System.Drawing.Image)
        Me.SelectMode = GroupTools.IGroupI.SelectStyle.Frame_and_Image
        Me.SelectShowBorderStyle = True
        Me.Size = New System.Drawing.Size(223, 331)
        Me.ResumeLayout(False)

    End Sub
End Class
