Imports System.Globalization

Namespace XsUi
    ''' <summary>销售界面共用: 金额与数量的格式、参数的真假、对话框的外观和按钮.</summary>
    Friend Module UiTools
        ''' <summary>
        ''' One shared instance used by the touch variants, the total bar and the change bar.
        ''' </summary>
        Friend ReadOnly FontBig As New Font("Microsoft YaHei", 12.0!, FontStyle.Bold)

        ''' <summary>金额两位小数.</summary>
        Friend Function Je(ByVal n As Decimal) As String
            ' InvariantCulture always writes "." as the decimal point, whatever the machine's
            ' culture. For example, 3.5 becomes "3.50".
            Return n.ToString("0.00", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>数量去掉多余的零.</summary>
        Friend Function Sl(ByVal n As Decimal) As String
            ' Up to three decimals without trailing zeros: 2.500 becomes "2.5", 3 becomes "3", and
            ' 1.23456 becomes "1.235".
            Return n.ToString("0.###", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>字段或参数的数值: 空、DBNull 或非数字为 0.</summary>
        Friend Function Dec(ByVal o As Object) As Decimal
            ' Nothing and DBNull both give 0 without parsing.
            If o Is Nothing OrElse IsDBNull(o) Then Return 0
            Dim d As Decimal
            ' NumberStyles.Any also accepts group separators and surrounding spaces, so "1,234.5"
            ' gives 1234.5. Text that does not parse gives 0.
            If Decimal.TryParse(o.ToString.Trim, NumberStyles.Any, CultureInfo.InvariantCulture, d) Then Return d
            Return 0
        End Function

        ''' <summary>参数的真假: True、"True"、"Y"、"1".</summary>
        Friend Function IsTrue(ByVal o As Object) As Boolean
            If o Is Nothing OrElse IsDBNull(o) Then Return False
            ' Trimmed and upper-cased, so " y " and "true" count as true. Any other text, such as
            ' "yes", is false.
            Dim s As String = UCase(o.ToString.Trim)
            Return s = "TRUE" Or s = "Y" Or s = "1"
        End Function

        ''' <summary>对话框: 固定边框, 屏幕居中, 先看按键(取消键关闭).</summary>
        Friend Sub SetDialog(ByVal oFrm As Form, ByVal sTitle As String, ByVal nWidth As Integer, ByVal nHeight As Integer)
            oFrm.Text = sTitle
            oFrm.FormBorderStyle = FormBorderStyle.FixedDialog
            oFrm.StartPosition = FormStartPosition.CenterScreen
            oFrm.MaximizeBox = False
            oFrm.MinimizeBox = False
            oFrm.ShowInTaskbar = False
            ' KeyPreview lets the form see key presses before the focused control.
            oFrm.KeyPreview = True
            oFrm.ClientSize = New Size(nWidth, nHeight)
            ' Each call creates a new Font for the form.
            oFrm.Font = New Font("Microsoft YaHei", 10.5!)
        End Sub

        Friend Function NewButton(ByVal oParent As Control, ByVal sText As String, ByVal nLeft As Integer, ByVal nTop As Integer, ByVal oClick As EventHandler, Optional ByVal nWidth As Integer = 100) As Button
            ' Buttons are always 34 high, and 100 wide unless given.
            Dim b As New Button With {.Text = sText, .Location = New Point(nLeft, nTop), .Size = New Size(nWidth, 34)}
            AddHandler b.Click, oClick
            oParent.Controls.Add(b)
            Return b
        End Function

        Friend Function NewLabel(ByVal oParent As Control, ByVal sText As String, ByVal nLeft As Integer, ByVal nTop As Integer, ByVal nWidth As Integer, Optional ByVal nHeight As Integer = 26) As Label
            ' Height defaults to 26, with text left-aligned and vertically centred.
            Dim l As New Label With {.Text = sText, .Location = New Point(nLeft, nTop), .Size = New Size(nWidth, nHeight), .TextAlign = ContentAlignment.MiddleLeft}
            oParent.Controls.Add(l)
            Return l
        End Function

        Friend Function NewText(ByVal oParent As Control, ByVal nLeft As Integer, ByVal nTop As Integer, ByVal nWidth As Integer) As TextBox
            Dim t As New TextBox With {.Location = New Point(nLeft, nTop), .Width = nWidth}
            oParent.Controls.Add(t)
            Return t
        End Function

        ''' <summary>只读表格, 整行选择.</summary>
        Friend Function NewGrid(ByVal oParent As Control) As DataGridView
            ' Users can't edit, add or delete rows. Only one whole row can be selected, and the
            ' columns share the grid's width.
            Dim g As New DataGridView With {.ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .RowHeadersVisible = False,
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill, .BackgroundColor = Color.White}
            oParent.Controls.Add(g)
            Return g
        End Function
    End Module
End Namespace
