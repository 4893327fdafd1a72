<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ISky
    Inherits GroupTools.iGroupItem

    'Component overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabName = New System.Windows.Forms.Label()
        Me.labId = New System.Windows.Forms.Label()
        Me.PicSky = New System.Windows.Forms.PictureBox()
        CType(Me.PicSky, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabName
        '
        Me.LabName.BackColor = System.Drawing.Color.Transparent
        Me.LabName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabName.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabName.ForeColor = System.Drawing.Color.White
        Me.LabName.Location = New System.Drawing.Point(1, 103)
        Me.LabName.Name = "LabName"
        Me.LabName.Size = New System.Drawing.Size(124, 23)
        Me.LabName.TabIndex = 1
        Me.LabName.Text = "姓名:张三"
        Me.LabName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labId
        '
        Me.labId.BackColor = System.Drawing.Color.Transparent
        Me.labId.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labId.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labId.ForeColor = System.Drawing.Color.White
        Me.labId.Location = New System.Drawing.Point(1, 77)
        Me.labId.Name = "labId"
        Me.labId.Size = New System.Drawing.Size(124, 23)
        Me.labId.TabIndex = 2
        Me.labId.Text = "编号:0001"
        Me.labId.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PicSky
        '
        Me.PicSky.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicSky.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicSky.Location = New System.Drawing.Point(23, 3)
        Me.PicSky.Name = "PicSky"
        Me.PicSky.Size = New System.Drawing.Size(85, 71)
        Me.PicSky.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicSky.TabIndex = 0
        Me.PicSky.TabStop = False
        '
        'ISky
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.labId)
        Me.Controls.Add(Me.LabName)
        Me.Controls.Add(Me.PicSky)
        Me.Name = "ISky"
        Me.Size = New System.Drawing.Size(126, 130)
        CType(Me.PicSky, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PicSky As System.Windows.Forms.PictureBox
    Private WithEvents LabName As System.Windows.Forms.Label
    Private WithEvents labId As System.Windows.Forms.Label

End Class
