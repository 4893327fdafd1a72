Namespace TouchPro
    ''' <summary>
    ''' Pages a DataTable onto a row of touch buttons: ShowData raises ItemShow for each button of
    ''' the current page, with ItemShowMode.Show and its row, or Hide when the page has no row for it.
    ''' </summary>
    Public Class TouchProG
        Public Enum ItemShowMode
            Show = 0
            Hide = 1
        End Enum

        Public Event ItemShow(ByVal oRow As DataRow, ByVal Showmode As ItemShowMode, ByVal DataIndex As Integer, ByVal ItemIndex As Integer)

        ''' <summary>Buttons on one page.</summary>
        Public OnePageCount As Integer = 10
        ''' <summary>Current page, 1-based (0 with no rows).</summary>
        Public Property NowPage As Integer = 0
        Public Property AllPage As Integer = 0

        Public Sub ShowData(ByVal dTab As DataTable)
            Dim nCount As Integer = dTab.Rows.Count
            AllPage = (nCount + OnePageCount - 1) \ OnePageCount
            If NowPage > AllPage Then NowPage = AllPage
            If NowPage < 1 AndAlso AllPage > 0 Then NowPage = 1
            For nItem As Integer = 0 To OnePageCount - 1
                Dim nData As Integer = (NowPage - 1) * OnePageCount + nItem
                If nData >= 0 AndAlso nData < nCount Then
                    RaiseEvent ItemShow(dTab.Rows(nData), ItemShowMode.Show, nData, nItem)
                Else
                    RaiseEvent ItemShow(Nothing, ItemShowMode.Hide, nData, nItem)
                End If
            Next
        End Sub
    End Class
End Namespace
