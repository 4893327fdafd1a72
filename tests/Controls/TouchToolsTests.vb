Imports Xunit

''' <summary>The pop-up picker of the item forms and the touch button of the dialogs.</summary>
Public Class TouchToolsTests
    ''' <summary>
    ''' Exposes the protected OnKeyDown and OnKeyUp, so the test can feed keys to the search box
    ''' without a message loop.
    ''' </summary>
    Public Class KeyBox
        Inherits TextBox
        ''' <summary>
        ''' With bRelease False only the key-down is sent.
        ''' </summary>
        Public Sub Key(ByVal nKey As Keys, Optional ByVal bRelease As Boolean = True)
            OnKeyDown(New KeyEventArgs(nKey))
            If bRelease Then OnKeyUp(New KeyEventArgs(nKey))
        End Sub
    End Class

    <Fact>
    Public Sub Picker_filters_by_the_search_box_and_fills_the_target_boxes()
        Dim dSpTab As New DataTable
        dSpTab.Columns.Add("spno")
        dSpTab.Columns.Add("longmc")
        dSpTab.Columns.Add("lsj", GetType(Decimal))
        dSpTab.Rows.Add("0001", "可乐", 3.5D)
        dSpTab.Rows.Add("0002", "雪碧", 3D)
        ' Two rows carry 可乐 in longmc: 0001 and 0003.
        dSpTab.Rows.Add("0003", "可乐大瓶", 6D)
        Using oForm As New Form, text_Sr As New KeyBox, text_Spno As New TextBox, text_Lsj As New TextBox,
              frmSelect As New SelecterTools.selectTabFrmV2
            oForm.Controls.Add(text_Sr)
            oForm.Show()
            text_Sr.Text = "可乐"
            frmSelect.SetMeShow = True
            frmSelect.O_form = oForm
            frmSelect.oText = text_Sr
            frmSelect.dDataTab = dSpTab
            frmSelect.Setfields = "spno:100,longmc:180,Lsj:60"
            frmSelect.SetValueControls = New Object() {text_Spno, text_Lsj}
            ' Each number picks a column by its place in Setfields, counted from one, for the box
            ' at the same place in SetValueControls. So 1 sends spno to text_Spno and 3 sends Lsj
            ' to text_Lsj, hence the "0003" and "6" asserted below.
            frmSelect.GetValueNumber = New Integer() {1, 3}
            frmSelect.ShowMe()
            frmSelect.ShowSelector()
            ' Typing 可乐大 and then 可乐 again leaves the two matches. Down then moves to the second
            ' match, 0003.
            text_Sr.Text = "可乐大"
            text_Sr.Text = "可乐"
            text_Sr.Key(Keys.Down)
            ' The item forms turn Enter into a Tab: the release reaches another box.
            text_Sr.Key(Keys.Enter, False)
            Assert.Equal("0003", text_Spno.Text)
            Assert.Equal("6", text_Lsj.Text)
            ' A pick closes the picker, so SetMeShow reads False afterwards.
            Assert.False(frmSelect.SetMeShow)
        End Using
    End Sub

    <Fact>
    Public Sub Touch_button_answers_only_a_release_inside_it()
        Dim oButt As New TouchPro.MicroLabel With {.Size = New Size(40, 20), .oldColor = Color.Black, .clickColor = Color.Red}
        Dim nOver As Integer = 0
        AddHandler oButt.MouseUpOver, Sub(o As TouchPro.MicroLabel) nOver += 1
        ' x 50 lies outside the 40-wide label, so that release raises nothing. x 10 lies inside
        ' and raises MouseUpOver once, after which the back colour returns to oldColor.
        Touch.Press(oButt, 50)
        Assert.Equal(0, nOver)
        Touch.Press(oButt, 10)
        Assert.Equal(1, nOver)
        Assert.Equal(Color.Black, oButt.BackColor)
    End Sub

    <Fact>
    Public Sub Number_pad_types_into_its_box()
        Using oPad As New TouchPro.NumKey, oBox As New TextBox
            oPad.ObjMe = oBox
            For Each sKey As String In {"1", "2", "."}
                Touch.Press(oPad.Controls.OfType(Of Label).First(Function(o) o.Text = sKey))
            Next
            ' Each pressed key label appends its text to the ObjMe box.
            Assert.Equal("12.", oBox.Text)
        End Using
    End Sub
End Class
