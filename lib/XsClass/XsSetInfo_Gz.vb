Imports System.IO
Imports MicrocodeShared.MicrocodeStrIoClass

Namespace XsClass
    Partial Public Class XsSetInfo
        ''' <summary>挂账文件 &lt;XsGzPath&gt;\&lt;n&gt;.XsGz: [PARA] ChgDate ChgTime XsCount XsJe, 每行 [XSi], 每条小计优惠 [XJi].</summary>
        Private Function GzFile(ByVal sNo As String) As String
            ' The number sNo becomes the file name, so each parked sale lives in its own file
            ' under XsGzPath. SaveGz and LoadGz find a slot only through this path.
            Return Path.Combine(XsUse.Para.XsGzPath.Value, sNo & sXsGzExt)
        End Function

        ''' <summary>QT_GZ: 把本单挂到 sText 号(不输入时取第一个空号), 然后清空.</summary>
        Friend Sub SaveGz(ByVal sText As String)
            If Not CanChange() Then Exit Sub
            ' An empty sale cannot be parked, so every file written here has an XsCount of at
            ' least one.
            If XsItems.Count = 0 Then
                Show("没有销售商品,不能挂账")
                Exit Sub
            End If
            Dim sNo As String = sText.Trim
            ' With no number typed, numbers are tried from 1 upward and the first without a file
            ' is used. If files 1 and 2 exist and 3 is free, the sale is parked as 3, even when 5
            ' also exists.
            If sNo = "" Then
                Dim i As Integer = 1
                Do While File.Exists(GzFile(i.ToString))
                    i += 1
                Loop
                sNo = i.ToString
            End If
            Dim sFile As String = GzFile(sNo)
            ' An existing number is never overwritten. The user must choose another number or
            ' restore that one first.
            If File.Exists(sFile) Then
                Show("挂账【" & sNo & "】已经有销售")
                Exit Sub
            End If
            ' This has to run before the first WIni call writes into the folder. CreateDirectory
            ' does nothing when the folder already exists.
            Directory.CreateDirectory(XsUse.Para.XsGzPath.Value)
            GetS.WIni(sFile, "PARA", "ChgDate", Format(Date.Now, "yyyy-MM-dd"))
            GetS.WIni(sFile, "PARA", "ChgTime", Format(Date.Now, "HH:mm:ss"))
            ' LoadGz reads XsCount and XjCount back as its loop bounds, so sections XS1..XSn and
            ' XJ1..XJn must agree with them.
            GetS.WIni(sFile, "PARA", "XsCount", XsItems.Count.ToString)
            GetS.WIni(sFile, "PARA", "XsJe", Fm(Hjje(HjMode.Xs)))
            GetS.WIni(sFile, "PARA", "XjCount", XjZkItems.Count.ToString)
            For i As Integer = 0 To XsItems.Count - 1
                Dim oXs As XsItemInfo = XsItems(i)
                Dim sSec As String = "XS" & (i + 1).ToString
                GetS.WIni(sFile, sSec, "spno", oXs.Spno)
                ' Quantities, prices and amounts are written with the invariant culture, so the
                ' stored text does not depend on the regional decimal separator.
                GetS.WIni(sFile, sSec, "xssl", oXs.Sl.ToString(Globalization.CultureInfo.InvariantCulture))
                GetS.WIni(sFile, sSec, "xsdj", oXs.Dj.ToString(Globalization.CultureInfo.InvariantCulture))
                GetS.WIni(sFile, sSec, "jedp", oXs.JeDp.ToString(Globalization.CultureInfo.InvariantCulture))
                GetS.WIni(sFile, sSec, "pricemode", oXs.PriceMode)
                GetS.WIni(sFile, sSec, "cxno", oXs.Cxno)
                GetS.WIni(sFile, sSec, "other1", oXs.Xs.other1.value.ToString)
                ' States are packed as Mode|Mc|Je entries joined by semicolons. Entries whose Mode
                ' is CX are left out, so LoadGz never restores them.
                GetS.WIni(sFile, sSec, "state", String.Join(";", oXs.State.M_State.Where(Function(o) o.Mode <> "CX").Select(Function(o) o.Mode & "|" & o.Mc & "|" & o.Je.ToString(Globalization.CultureInfo.InvariantCulture))))
            Next
            ' Each subtotal discount line becomes its own XJi section holding spno, mc, je and zk.
            For i As Integer = 0 To XjZkItems.Count - 1
                Dim sSec As String = "XJ" & (i + 1).ToString
                With XjZkItems(i).XjZk
                    GetS.WIni(sFile, sSec, "spno", .spno.value.ToString)
                    GetS.WIni(sFile, sSec, "mc", .mc.value.ToString)
                    GetS.WIni(sFile, sSec, "je", N(.je.value).ToString(Globalization.CultureInfo.InvariantCulture))
                    GetS.WIni(sFile, sSec, "zk", N(.zk.value).ToString(Globalization.CultureInfo.InvariantCulture))
                End With
            Next
            ' The sale is cleared only after every key has been written. If a write throws, the
            ' current sale stays in place.
            ClearMe(True, True)
            Show("挂账成功【" & sNo & "】")
        End Sub

        ''' <summary>QT_HFGZ: 恢复 sText 号挂账, 删除挂账文件.</summary>
        Friend Sub LoadGz(ByVal sText As String)
            If Not CanChange() Then Exit Sub
            Dim sNo As String = sText.Trim
            If sNo = "" Then
                Show("请输入挂账号")
                Exit Sub
            End If
            ' Restored lines are appended to XsItems, so a sale already in progress would be mixed
            ' with them; that case is refused.
            If XsItems.Count > 0 Then
                Show("请先完成当前销售")
                Exit Sub
            End If
            Dim sFile As String = GzFile(sNo)
            If Not File.Exists(sFile) Then
                Show("没有挂账【" & sNo & "】")
                Exit Sub
            End If
            ' A missing XsCount key falls back to "0", and then no lines are loaded.
            Dim nCount As Integer = CInt(N(GetS.RIni(sFile, "PARA", "XsCount", "0")))
            For i As Integer = 1 To nCount
                Dim sSec As String = "XS" & i.ToString
                Dim sSpno As String = GetS.RIni(sFile, sSec, "spno", "")
                ' Each line is rebuilt from the current product table. A product removed since
                ' parking is reported and skipped, and the rest of the sale still loads; xsno is
                ' taken from the list count, so the numbering stays contiguous.
                Dim dr As DataRow = FindSp(sSpno)
                If dr Is Nothing Then
                    Show("挂账商品【" & sSpno & "】已经不存在")
                    Continue For
                End If
                Dim oXs As XsItemInfo = NewXs(dr, N(GetS.RIni(sFile, sSec, "xssl", "1")))
                oXs.PriceMode = GetS.RIni(sFile, sSec, "pricemode", "")
                oXs.Cxno = GetS.RIni(sFile, sSec, "cxno", "")
                ' The stored unit price is applied only when the line had a price mode. Otherwise
                ' the price that NewXs set is kept.
                If oXs.PriceMode <> "" Then oXs.Dj = N(GetS.RIni(sFile, sSec, "xsdj", "0"))
                oXs.JeDp = N(GetS.RIni(sFile, sSec, "jedp", "0"))
                oXs.Xs.other1.value = GetS.RIni(sFile, sSec, "other1", "")
                ' An empty state value splits into one empty piece, which fails the three-part
                ' check and is ignored.
                For Each sState As String In GetS.RIni(sFile, sSec, "state", "").Split(";"c)
                    Dim a() As String = sState.Split("|"c)
                    If a.Length = 3 Then oXs.SetState(a(0), a(1), N(a(2)))
                Next
                ' JsJe runs after price, JeDp and states are all set, so the line amount is
                ' computed from the restored values.
                oXs.JsJe()
                XsItems.Add(oXs)
                oXs.Xs.xsno.value = XsItems.Count
            Next
            For i As Integer = 1 To CInt(N(GetS.RIni(sFile, "PARA", "XjCount", "0")))
                Dim oZk As New XjZkItemInfo
                For Each sKey As String In {"spno", "mc", "je", "zk"}
                    ' Each XJ field is fetched by name through CallByName and filled with the raw
                    ' INI text, using the same four keys SaveGz wrote.
                    Dim oFld As seaPosTableInfo.InfoField = CallByName(oZk.XjZk, sKey, CallType.Get)
                    oFld.value = GetS.RIni(sFile, "XJ" & i.ToString, sKey, "")
                Next
                XjZkItems.Add(oZk)
            Next
            ' The file is deleted only after everything has loaded, which frees the number for
            ' SaveGz's first-free search.
            File.Delete(sFile)
            ' The last restored line becomes the current one. LastOrDefault gives Nothing if every
            ' product was skipped.
            NowXs = XsItems.LastOrDefault
            JsXsHj()
            RaiseEvent E_LoadXsAll("GZ")
            Changed()
            Show("恢复挂账【" & sNo & "】")
        End Sub
    End Class
End Namespace
