' Shows one sky code record as a group-list item: SetValue fills the id and name labels and picks
' the picture, and it runs on Load, so assign oSkyCodeInfo first or call SetValue again
' afterwards. Clicks invoke MeClick, if it is set, with mode 0.
Imports GroupTools
Imports XsClass

Partial Public Class ISky
    Inherits iGroupItem
    Public oSkyCodeInfo As SkyCodeInfo

    Public Sub SetValue()
        If (oSkyCodeInfo Is Nothing) Then Exit Sub
        labId.Text = "编号:" + oSkyCodeInfo.SkyId
        LabName.Text = "名称:" + oSkyCodeInfo.Skymc
        ' Only in the Seascape version does a "管理者" state show Gm; every other case shows PicSky.
        If (PublicDim.meVer = XsClass.XsSetInfo.AppVer.Seascape) Then
            Me.PicSky.Image = Nothing
            If (oSkyCodeInfo.skyState = "管理者") Then
                Me.PicSky.Image = My.Resources.Gm
            Else

                Me.PicSky.Image = My.Resources.PicSky
            End If

        Else

            Me.PicSky.Image = My.Resources.PicSky
        End If
    End Sub
    Public Delegate Sub D_Click(ByVal iMode As Short)
    Public MeClick As D_Click

    Private Sub ISky_ItemClick(ByVal sender As Object, ByVal index As Integer, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.ItemClick
        If (Not MeClick Is Nothing) Then
            MeClick.Invoke(0)
        End If
    End Sub

    Private Sub ISky_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        SetValue()
    End Sub

    Public Function GetScreenPoint() As Rectangle
        Dim pt As Point
        ' pt starts at (0,0), so this gives the control's top-left corner in screen coordinates.
        pt = Me.PointToScreen(pt)
        GetScreenPoint = New Rectangle(pt, Me.Size)
    End Function
End Class
