''' <summary>
''' Renders a vertical pop-up menu onto a caller-supplied Graphics and animates a bobbing pointer
''' beside the selected entry. The caller sets ClientSize, then calls AddMenu per entry, then sets
''' Gr and calls DrawMe. DrawMe paints the background, the entries, a header and a footer into an
''' off-screen bitmap and blits it. Each Item records its hit rectangle while it draws, and DrawMe
''' then keeps a bitmap for the selected entry. A WinForms timer started with StartTimer calls
''' DrawZhiZhen every 50 ms. That call redraws the pointer over a copy of the kept bitmap, so DrawMe
''' must run at least once first and again whenever Index changes.
''' </summary>
Public Class PspMenu
    Private _index As Int16 = 0
    Private _Items As IList(Of Item)
    Private _Gr As Graphics
    Private _ClientSize As SizeF
    Private _BackColor As Color
    Private _ZhiZhen As Image

    ''' <summary>
    ''' Current vertical offset of the pointer animation. It moves one pixel per tick between -iTal
    ''' and +iTal.
    ''' </summary>
    Private iJJ As Int16 = 5
    Private iTal As Int16 = 5
    ''' <summary>
    ''' Direction of the bounce: "-" counts iJJ down and "+" counts it up.
    ''' </summary>
    Private SRepeat As String = "-"
    Private _timer As System.Windows.Forms.Timer
    Private _ItemImage As Bitmap = Nothing

    ''' <summary>
    ''' These start as placeholders and are replaced by each AddMenu call, so the shaded panel
    ''' follows the x of the last entry added.
    ''' </summary>
    Private Maxx As Integer = 999999
    Private Maxy As Integer = 999999
    Private Maxw As Integer = 0
    Private Maxh As Integer = 0
    Private meWidth As Integer = 0
    Public meTitleHeight As Integer = 0
    Public meBottomHeight As Integer = 0

    Public Function GetTState() As Boolean
        Return _timer.Enabled
    End Function
    Public Sub ClearItems()
        _Items.Clear()
    End Sub
    Public Function GetPspKey() As String
        Return _Items(_index).Key
    End Function
    Public Function GetPspText() As String
        Return _Items(_index).Text
    End Function

    Public Property ZhiZhen() As Image
        Get
            Return _ZhiZhen
        End Get
        Set(ByVal Value As Image)
            _ZhiZhen = Value
        End Set
    End Property
    Public Property BackColor() As Color
        Get
            Return _BackColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            _BackColor = value
        End Set
    End Property
    ''' <summary>
    ''' Steps the selection by i and wraps past either end to the opposite end, not by remainder.
    ''' With 4 entries, 0 + (-1) gives 3 and 3 + 1 gives 0, but 3 + 2 also gives 0. On an empty list
    ''' the index ends at -1.
    ''' </summary>
    Public Sub SetIndex(ByVal i As Int16)
        _index = _index + i
        If _index < 0 Then
            _index = _Items.Count - 1
        End If
        If _index > _Items.Count - 1 Then
            _index = 0
        End If
    End Sub
    ''' <summary>
    ''' Selects the first entry whose SpeedKey matches, ignoring case. If nothing matches, the index
    ''' is left unchanged.
    ''' </summary>
    Public Sub SetSpeedKey(ByVal SpeedKey As String)
        Dim m As Int16 = 0
        For Each Item As Item In _Items
            If UCase(Item.SpeedKey) = UCase(SpeedKey) Then
                _index = m
                Exit Sub
            End If
            m = m + 1
        Next
    End Sub
    Public Property ClientSize() As SizeF
        Get
            Return _ClientSize
        End Get
        Set(ByVal Value As SizeF)
            _ClientSize = Value
        End Set
    End Property
    Public Sub New()
        _Items = New List(Of Item)()
        _timer = New System.Windows.Forms.Timer()
        ' 50 ms per tick with a 20-tick bounce cycle makes one full up-and-down pointer swing per
        ' second.
        _timer.Interval = 50
        AddHandler _timer.Tick, AddressOf DrawZhiZhen
    End Sub

    Public Sub StartTimer()
        _timer.Enabled = True
    End Sub

    Public Sub StopTimer()
        _timer.Enabled = False
    End Sub
    ''' <summary>
    ''' Does nothing until DrawMe has stored _ItemImage. Starting at 5 and going down, iJJ reaches
    ''' -5, turns, reaches 5 and turns again, so the bounce takes 20 ticks.
    ''' </summary>
    Private Sub DrawZhiZhen()
        If _ItemImage Is Nothing Then
            Exit Sub
        End If
        If _Items.Count > 0 Then
            If SRepeat = "-" Then
                iJJ = iJJ - 1
            Else
                iJJ = iJJ + 1
            End If
            If iJJ = -iTal Then
                SRepeat = "+"
            End If
            If iJJ = iTal Then
                SRepeat = "-"
            End If
            Dim btp As Bitmap = Nothing
            Dim gImg As Graphics = Nothing
            Try
                ' Drawing goes onto a clone so the stored item bitmap stays clean for the next
                ' frame.
                btp = _ItemImage.Clone()
                gImg = Graphics.FromImage(btp)
                ' The pointer is drawn 48 px high and 48 - iJJ px wide, so it stretches between 43
                ' and 53 px as it bobs.
                gImg.DrawImage(_ZhiZhen, 0, 0, 48 - iJJ, 48)
                If Not btp Is Nothing Then
                    ' The frame is placed at the selected entry's Rec, shifted up by iJJ, and it
                    ' overwrites what DrawMe painted there.
                    Gr.DrawImage(btp, _Items(Index).Rec.X, _Items(Index).Rec.Y - iJJ)
                End If
            Catch ex As Exception
                XsClass.XsSetInfo.WriteError(ex, "")
            Finally
                If Not btp Is Nothing Then
                    btp.Dispose()
                End If
                If Not gImg Is Nothing Then
                    gImg.Dispose()
                End If
            End Try

        End If
    End Sub
    Public Property Gr() As Graphics
        Get
            Return _Gr
        End Get
        Set(ByVal Value As Graphics)
            _Gr = Value
        End Set
    End Property
    Public Property Index() As Int16
        Get
            Return _index
        End Get
        Set(ByVal Value As Int16)
            _index = Value
        End Set
    End Property
    ''' <summary>
    ''' Item copies ClientSize at this point, so ClientSize must be set before entries are added.
    ''' </summary>
    Public Sub AddMenu(ByVal x As Integer, ByVal y As Integer, ByVal Key As String, ByVal Text As String _
        , ByVal SpeedKey As String)
        Dim Item As Item = New Item
        Item.ClientSize = Me.ClientSize
        Item.X = x
        Item.Y = y
        Item.Key = Key
        Item.Text = Text
        Item.SpeedKey = SpeedKey
        _Items.Add(Item)
        '获取菜单的显示范围
        Maxx = x
        Maxy = 0
        ' The panel spans from x to the right edge of the client area and covers its full height.
        Maxw = (Me.ClientSize.Width - x)
        Maxh = Me.ClientSize.Height
        meWidth = Me.ClientSize.Width
    End Sub
    ''' <summary>
    ''' Returns the position of the first entry containing the point, or -1. Every Rec has width 0
    ''' until DrawMe has drawn the entries, so this returns -1 before the first draw.
    ''' </summary>
    Public Function CheckInRec(ByVal ex As Integer, ByVal ey As Integer) As Int16
        Dim j As Int16 = 0
        For Each Item As Item In _Items
            If Item.CheckInRec(ex, ey, 1) = True Then
                Return j
            End If
            j = j + 1
        Next
        Return -1
    End Function
    ''' <summary>
    ''' Everything is composed off-screen and copied to Gr in one DrawImage call, which avoids
    ''' visible partial frames.
    ''' </summary>
    Public Sub DrawMe()
        Dim j As Int16 = 0
        Dim bp As Bitmap = Nothing
        Dim gBuf As Graphics = Nothing
        Dim fontTitle As Font = Nothing
        Dim bmTitle As Bitmap = Nothing
        Dim fontFoot As Font = Nothing
        Dim bmFoot As Bitmap = Nothing
        Dim cc As SolidBrush = Nothing
        Try
            bp = New Bitmap(CInt(Me.ClientSize.Width), CInt(Me.ClientSize.Height))
            gBuf = Graphics.FromImage(bp)
            fontTitle = New Font("幼圆", 20, FontStyle.Bold)
            cc = New SolidBrush(Color.FromArgb(70, Color.Black))
            ' The heights are reset and then rebuilt from the rendered header and footer bitmaps,
            ' so callers read values from the last draw.
            meTitleHeight = 0
            meBottomHeight = 0
            gBuf.Clear(BackColor)
            gBuf.FillRectangle(cc, Maxx, Maxy, Maxw, Maxh)
            cc.Color = Color.FromArgb(40, Color.Black)
            ' A darker strip 50 px wide starts 48 px left of the panel. This is the column where
            ' the pointer is drawn.
            gBuf.FillRectangle(cc, Maxx - 48, Maxy, 50, Maxh)
            For Each Item As Item In _Items
                Item.Gr = gBuf
                ' Item.DrawMe also updates each entry's Rec, which both CheckInRec and GetBm rely
                ' on.
                Item.DrawMe(j, Index, ZhiZhen)
                j = j + 1
            Next
            cc.Color = Color.FromArgb(100, Color.Black)
            ' The header band is 70 px tall across the full width captured by AddMenu.
            gBuf.FillRectangle(cc, 0, 0, meWidth, 70)
            bmTitle = Tools.halotext(gBuf, Me.ClientSize, _
                   "收款员编号:" & PublicDim.CurrentSky.SkyId _
                   , fontTitle, Color.FromArgb(60, 0, 0, 0), Color.White, 4, 5)
            gBuf.DrawImage(bmTitle, Maxx - 300, 3)
            ' meTitleHeight accumulates the height of each title line plus a 3 px gap.
            meTitleHeight += bmTitle.Height + 3
            bmTitle.Dispose()
            bmTitle = Tools.halotext(gBuf, Me.ClientSize, _
                   "收款员名称:" & PublicDim.CurrentSky.Skymc _
                   , fontTitle, Color.FromArgb(60, 0, 0, 0), Color.White, 4, 5)
            gBuf.DrawImage(bmTitle, Maxx - 300 - 7, bmTitle.Height + 3)
            gBuf.DrawImage(My.Resources.Logo2_Small, 2, 2)
            meTitleHeight += bmTitle.Height + 3

            '底部登记
            cc.Color = Color.FromArgb(120, Color.Black)
            ' The footer band starts 45 px above the bottom edge. The band is 100 px tall, so part
            ' of it falls past the bitmap.
            gBuf.FillRectangle(cc, 0, Maxh - 45, meWidth, 100)
            fontFoot = New Font("宋体", 18, FontStyle.Bold)
            Dim gehh As String = ""
            If PublicDim.meVer = XsClass.XsSetInfo.AppVer.app_xm Then
                gehh = "蓝海软件公司提供【金启点（黎明版）收款系统 " & My.Application.Info.Version.ToString & "】"
            ElseIf UCase(PublicDim.PPara.Scno.Value) = "ALL_" Then
                gehh = "蓝海软件公司提供【金启点（单店版）收款系统 " & My.Application.Info.Version.ToString & "】"
            Else
                gehh = "蓝海软件公司提供【金启点（连锁版）收款系统 " & My.Application.Info.Version.ToString & "】"
            End If
            bmFoot = Tools.halotext(gBuf, Me.ClientSize, gehh _
                  , fontFoot, Color.FromArgb(70, 0, 0, 0), Color.FromArgb(120, Color.DarkGray), 3, 5)
            meBottomHeight = bmFoot.Height
            gBuf.DrawImage(bmFoot, -100, Maxh - 35)
            Gr.DrawImage(bp, 0, 0)
            ' The selected entry's bitmap is taken only after the composed frame has been copied
            ' to Gr. The old bitmap is disposed only after the new one is obtained, so _ItemImage
            ' is never left disposed.
            Dim newItemImage As Bitmap = _Items(Index).GetBm()
            If Not _ItemImage Is Nothing Then
                _ItemImage.Dispose()
            End If
            _ItemImage = newItemImage
        Catch ex As Exception
            XsClass.XsSetInfo.WriteError(ex, "")
        Finally
            If Not gBuf Is Nothing Then
                gBuf.Dispose()
            End If
            If Not bp Is Nothing Then
                bp.Dispose()
            End If
            If Not bmFoot Is Nothing Then
                bmFoot.Dispose()
            End If
            If Not bmTitle Is Nothing Then
                bmTitle.Dispose()
            End If
            If Not fontTitle Is Nothing Then
                fontTitle.Dispose()
            End If
            If Not fontFoot Is Nothing Then
                fontFoot.Dispose()
            End If
            If Not cc Is Nothing Then
                cc.Dispose()
            End If
        End Try

    End Sub

    Private Class Item
        Private _x As Integer = 0
        Private _y As Integer = 0
        Private _text As String = ""
        Private _Key As String = ""
        Private _Gr As Graphics
        Private _ClientSize As SizeF
        Private _SpeedKey As String
        ''' <summary>
        ''' Passes this entry's Rec to the shared helper and returns its bitmap. DrawZhiZhen uses it
        ''' as the base image for each pointer frame.
        ''' </summary>
        Public Function GetBm() As Bitmap
            Return MicrocodeShared.MicrocodeStrIoClass.Gdi.DesktopImage(_Rec.X, _Rec.Y, _Rec.Width, _Rec.Height, 0)
        End Function

        Private _Rec As Rectangle = New Rectangle()

        Public ReadOnly Property SRec() As Rectangle
            Get
                Return New Rectangle()
            End Get
        End Property

        Public ReadOnly Property Rec() As Rectangle
            Get
                Return _Rec
            End Get
        End Property

        Private _SRec As Rectangle = New Rectangle()
        Public Property SpeedKey() As String
            Get
                Return _SpeedKey
            End Get
            Set(ByVal Value As String)
                _SpeedKey = Value
            End Set
        End Property
        Public Property ClientSize() As SizeF
            Get
                Return _ClientSize
            End Get
            Set(ByVal Value As SizeF)
                _ClientSize = Value
            End Set
        End Property
        ''' <summary>
        ''' A point counts as inside only to the right of the 48 px pointer column. The rectangle is
        ''' multiplied by _ScaleZoom, and PspMenu always passes 1. Example: with X=400 and a 300x50
        ''' label, Rec is (352, Y, 298, 50), so ex must lie strictly between 400 and 650.
        ''' </summary>
        Public Function CheckInRec(ByVal ex As Integer, _
                                   ByVal ey As Integer, _
                                   ByVal _ScaleZoom As Decimal) As Boolean
            If ex > ((Rec.X + 48) * _ScaleZoom) And _
            ex < ((Rec.X + Rec.Width) * _ScaleZoom) And _
            ey > (Rec.Y * _ScaleZoom) And _
            ey < ((Rec.Y + Rec.Height) * _ScaleZoom) Then
                Return True
            Else
                Return False
            End If
        End Function
        ''' <summary>
        ''' i is this entry's position and iIndex is the selected position. The label is rendered,
        ''' drawn at (X, Y), and its size then sets the hit rectangles.
        ''' </summary>
        Public Sub DrawMe(ByVal i As Int16, ByVal iIndex As Int16, ByVal imageOk As Image)
            Dim Pen As Pen = New Pen(Color.White)
            Dim m As Bitmap = Nothing
            Dim myFont As Font = New Font("幼圆", 30, FontStyle.Bold)
            If i = iIndex Then
                m = Tools.halotextV2(Gr, ClientSize, Text, myFont, Color.FromArgb(60, Color.Black), Color.White, 4, 5)
            Else
                m = Tools.halotextV2(Gr, ClientSize, Text, myFont, Color.FromArgb(60, 0, 0, 0), Color.White, 4, 5)
            End If
            Gr.DrawImage(m, X, Y)
            _SRec.Width = m.Height
            _SRec.Height = m.Height
            _SRec.X = X - m.Height
            _SRec.Y = Y
            ' Rec reaches 48 px left of the label to cover the pointer column. Its width subtracts
            ' the label height, so a 300x50 label gives width 300 - 50 + 48 = 298.
            _Rec.X = X - 48
            _Rec.Y = Y
            _Rec.Width = m.Width - m.Height + 48
            _Rec.Height = m.Height
            m.Dispose()
            Pen.Dispose()
            myFont.Dispose()
        End Sub
        Public Property Gr() As Graphics
            Get
                Return _Gr
            End Get
            Set(ByVal Value As Graphics)
                _Gr = Value
            End Set
        End Property
        Public Property Key() As String
            Get
                Return _Key
            End Get
            Set(ByVal Value As String)
                _Key = Value
            End Set
        End Property

        Public Property X() As Integer
            Get
                Return _x
            End Get
            Set(ByVal Value As Integer)
                _Rec.X = Value
                _x = Value
            End Set
        End Property
        Public Property Y() As Integer
            Get
                Return _y
            End Get
            Set(ByVal Value As Integer)
                _Rec.Y = Value
                _y = Value
            End Set
        End Property
        Public Property Text() As String
            Get
                Return _text
            End Get
            Set(ByVal Value As String)
                _text = Value
            End Set
        End Property
    End Class
End Class
