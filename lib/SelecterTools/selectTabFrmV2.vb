Namespace SelecterTools
    ''' <summary>
    ''' Pop-up grid picker under a search box: it lists the Setfields columns of dDataTab, keeps
    ''' the rows that contain the box's text (SetFilter "Y"), follows the box (Up/Down move, Enter
    ''' picks, Esc closes) and puts the picked row's GetValueNumber columns (1-based in Setfields)
    ''' into the SetValueControls boxes.
    ''' </summary>
    Public Class selectTabFrmV2
        Inherits Form

        Private WithEvents dgv As New DataGridView
        Private WithEvents _oText As TextBox = Nothing
        Private dView As DataView = Nothing
        Private sFields() As String = {}

        Public Property MeShown As Boolean = False
        ''' <summary>True from set-up until the picker closes.</summary>
        Public Property SetMeShow As Boolean = False
        Public Property O_form As Form = Nothing
        Public Property dDataTab As DataTable = Nothing
        Public Property SetPageShow As Boolean = False
        ''' <summary>"field:width,field:width,..."</summary>
        Public Property Setfields As String = ""
        Public Property SetFilterMode As String = "LIKE"
        Public Property SetGetId As String = ""
        Public Property SetValueControls As Object() = {}
        Public Property GetValueNumber As Integer() = {}
        Public Property SetFilter As String = "Y"
        Public Property SetSqlRun As String = "DataSet"
        ''' <summary>Give the focus back to the search box once shown.</summary>
        Public Property FormFocus As Boolean = True

        Public Sub New()
            MyBase.New()
            Me.FormBorderStyle = FormBorderStyle.None
            Me.ShowInTaskbar = False
            Me.StartPosition = FormStartPosition.Manual
            Me.KeyPreview = True
            ' Above the dialog that owns it: a window manager may stack a borderless owned form below.
            Me.TopMost = True
            dgv.Dock = DockStyle.Fill
            dgv.ReadOnly = True
            dgv.AllowUserToAddRows = False
            dgv.AllowUserToDeleteRows = False
            dgv.AutoGenerateColumns = False
            dgv.RowHeadersVisible = False
            dgv.MultiSelect = False
            dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Me.Controls.Add(dgv)
        End Sub

        Public Property oText() As TextBox
            Get
                Return _oText
            End Get
            Set(ByVal value As TextBox)
                _oText = value
            End Set
        End Property

        ''' <summary>Sets up the columns from Setfields over a view of dDataTab.</summary>
        Public Sub ShowMe()
            Dim oNames As New List(Of String)
            Dim nWidth As Integer = 0
            dgv.Columns.Clear()
            For Each sField As String In Setfields.Split(","c)
                Dim sPart() As String = sField.Split(":"c)
                Dim oCol As New DataGridViewTextBoxColumn
                oCol.DataPropertyName = sPart(0).Trim
                oCol.HeaderText = sPart(0).Trim
                If sPart.Length > 1 AndAlso IsNumeric(sPart(1)) Then oCol.Width = CInt(sPart(1))
                dgv.Columns.Add(oCol)
                oNames.Add(oCol.DataPropertyName)
                nWidth += oCol.Width
            Next
            sFields = oNames.ToArray
            Me.Width = nWidth + 20
            If dDataTab IsNot Nothing Then dView = New DataView(dDataTab)
            dgv.DataSource = dView
        End Sub

        ''' <summary>Shows the picker under oText, filtered by its text.</summary>
        Public Sub ShowSelector()
            If _oText IsNot Nothing Then Me.Location = _oText.PointToScreen(New Point(0, _oText.Height))
            DoFilter()
            If Not Me.Visible Then
                If O_form IsNot Nothing Then Me.Show(O_form) Else Me.Show()
                ' A window manager drops the stay-on-top state of a hidden window: it is set again at each showing.
                Me.TopMost = False
                Me.TopMost = True
            End If
            If FormFocus AndAlso _oText IsNot Nothing Then
                If O_form IsNot Nothing Then O_form.Activate()
                _oText.Focus()
            End If
        End Sub

        Private Sub DoFilter()
            If dView Is Nothing OrElse _oText Is Nothing OrElse SetFilter <> "Y" Then Exit Sub
            dView.RowFilter = GroupPageBrower.DataFilterClass.getLikeFilter(
                sFields.Where(Function(s) dView.Table.Columns.Contains(s)), _oText.Text)
        End Sub

        ''' <summary>Fills the target boxes from the current row and closes.</summary>
        Private Sub PickRow()
            If dgv.CurrentRow Is Nothing OrElse dView Is Nothing Then Exit Sub
            Dim nRow As Integer = dgv.CurrentRow.Index
            If nRow < 0 OrElse nRow >= dView.Count Then Exit Sub
            For n As Integer = 0 To Math.Min(SetValueControls.Length, GetValueNumber.Length) - 1
                Dim nField As Integer = GetValueNumber(n) - 1
                If nField >= 0 AndAlso nField < sFields.Length AndAlso SetValueControls(n) IsNot Nothing Then
                    SetValueControls(n).Text = dView(nRow)(sFields(nField)).ToString
                End If
            Next
            Me.Hide()
        End Sub

        Private Sub MoveRow(ByVal nStep As Integer)
            If dgv.Rows.Count = 0 Then Exit Sub
            Dim nRow As Integer = If(dgv.CurrentRow Is Nothing, 0, dgv.CurrentRow.Index + nStep)
            nRow = Math.Max(0, Math.Min(dgv.Rows.Count - 1, nRow))
            dgv.CurrentCell = dgv.Rows(nRow).Cells(0)
        End Sub

        Private Sub _oText_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _oText.TextChanged
            If Me.Visible Then DoFilter()
        End Sub

        Private Sub _oText_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles _oText.KeyDown
            If Not Me.Visible Then Exit Sub
            If e.KeyCode = Keys.Down Then
                MoveRow(1)
                e.Handled = True
            ElseIf e.KeyCode = Keys.Up Then
                MoveRow(-1)
                e.Handled = True
            ElseIf e.KeyCode = Keys.Enter Then
                ' On the press: the callers turn Enter into a Tab, which moves the focus before the release.
                PickRow()
            End If
        End Sub

        ' Esc acts on release: the caller's KeyUp handler runs first and, while the picker is open,
        ' leaves it as it is, so the picker does not open again on the same key.
        Private Sub _oText_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles _oText.KeyUp
            If Me.Visible AndAlso e.KeyCode = Keys.Escape Then EndKey(e.KeyCode)
        End Sub

        Private Sub dgv_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgv.CellDoubleClick
            PickRow()
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            EndKey(e.KeyCode)
        End Sub

        ''' <summary>Enter picks the current row, Esc closes.</summary>
        Private Sub EndKey(ByVal nKey As Keys)
            If nKey = Keys.Enter Then
                PickRow()
            ElseIf nKey = Keys.Escape Then
                Me.Hide()
            End If
        End Sub

        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            MyBase.OnVisibleChanged(e)
            If Not Me.Visible Then SetMeShow = False
        End Sub
    End Class
End Namespace
