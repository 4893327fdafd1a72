Imports System.IO
Imports System.Windows.Forms

Namespace ProcInfoClass
    ''' <summary>一个功能键: 功能号、按键、上级功能号、是否禁用、说明.</summary>
    Public Class ProcItem
        ''' <summary>
        ''' Lookups by Id ignore case.
        ''' </summary>
        Public Property Id As String = ""
        ''' <summary>
        ''' This stays Keys.None when the key name is missing or cannot be parsed.
        ''' </summary>
        Public Property Key As Keys = Keys.None
        ''' <summary>上级功能号; 有下级的功能键按下后显示下级选择(SonItemKey)</summary>
        Public Property ParentId As String = ""
        ''' <summary>
        ''' A disabled item stays in Items and is still saved, but GetItemByKey skips it.
        ''' </summary>
        Public Property Disabled As Boolean = False
        ''' <summary>功能说明(KeyMs.ini)</summary>
        Public Property Ms As String = ""
    End Class

    ''' <summary>
    ''' 功能键表. 按键文件的 [sMode] 段每行一个功能: 功能号=按键[,上级功能号[,禁用]],
    ''' 按键是 Keys 的名称(F1、Delete、Multiply...); 说明文件 [KeyMs] 段: 功能号=中文说明.
    ''' </summary>
    Public Class ProcInfo
        ''' <summary>
        ''' Items are kept in file order, and the lookups return the first match in that order.
        ''' </summary>
        Public ReadOnly Items As New List(Of ProcItem)
        Public KeyFile As String = ""
        Public KeyMsFile As String = ""
        ''' <summary>
        ''' The same section name is used for reading and for Save.
        ''' </summary>
        Public Mode As String = ""

        ''' <summary>重新读按键文件和说明文件</summary>
        Public Sub SetFile(ByVal sKeyFile As String, ByVal sKeyMsFile As String, ByVal sMode As String)
            KeyFile = sKeyFile
            KeyMsFile = sKeyMsFile
            Mode = sMode
            ' Clearing first means that each call replaces the whole table.
            Items.Clear()
            For Each a As String() In ReadSection(sKeyFile, sMode)
                ' For example, "F5,QT,Y" splits into {"F5","QT","Y"}, giving Key F5, ParentId "QT"
                ' and Disabled True. ReadSection leaves the value untrimmed, so each part is
                ' trimmed here.
                Dim aV() As String = a(1).Split(","c)
                Dim o As New ProcItem
                o.Id = a(0)
                Try
                    ' The parse ignores case, so "f5" also works. An unknown name throws, and the
                    ' function is kept with no key.
                    o.Key = CType([Enum].Parse(GetType(Keys), aV(0).Trim, True), Keys)
                Catch ex As Exception
                    o.Key = Keys.None
                End Try
                If aV.Length > 1 Then o.ParentId = aV(1).Trim
                ' Only "TRUE" or "Y", in any case, disables the item. Any other third part leaves
                ' it enabled.
                If aV.Length > 2 Then o.Disabled = (UCase(aV(2).Trim) = "TRUE" Or UCase(aV(2).Trim) = "Y")
                ' When the description file has no entry, the Id itself becomes the description.
                o.Ms = smartOneLight.Tools.RIni(sKeyMsFile, "KeyMs", o.Id, o.Id)
                Items.Add(o)
            Next
        End Sub

        ''' <summary>把按键表写回按键文件(自定义按键功能保存时调用)</summary>
        Public Sub Save()
            For Each o As ProcItem In Items
                ' The format is the one SetFile parses: Keys.None is written as "None" and reads
                ' back as None, and Disabled is written as "True" or "False". An empty ParentId
                ' gives a line such as "F1,,False", which reads back the same.
                smartOneLight.Tools.WIni(KeyFile, Mode, o.Id, o.Key.ToString & "," & o.ParentId & "," & o.Disabled.ToString)
            Next
        End Sub

        ''' <summary>按键对应的功能; 没有或已禁用时为 Nothing</summary>
        Public Function GetItemByKey(ByVal k As Keys) As ProcItem
            ' Without this check, an unassigned key would match every item that has no key.
            If k = Keys.None Then Return Nothing
            For Each o As ProcItem In Items
                ' The first enabled match wins, so a disabled item does not hide a later enabled
                ' one that has the same key.
                If o.Key = k And Not o.Disabled Then Return o
            Next
            Return Nothing
        End Function

        Public Function GetItemById(ByVal sGnId As String) As ProcItem
            For Each o As ProcItem In Items
                If UCase(o.Id) = UCase(sGnId) Then Return o
            Next
            Return Nothing
        End Function

        ''' <summary>功能的按键; 没有时为 Keys.None</summary>
        Public Function GetKeysById(ByVal sGnId As String) As Keys
            Dim o As ProcItem = GetItemById(sGnId)
            If o Is Nothing Then Return Keys.None
            Return o.Key
        End Function

        ''' <summary>"True" 表示功能已禁用, 否则(也包括没有这个功能) "False"</summary>
        Public Function GetDisabledById(ByVal sGnId As String) As String
            Dim o As ProcItem = GetItemById(sGnId)
            ' The result is a string built from Boolean.ToString.
            If o Is Nothing Then Return "False"
            Return o.Disabled.ToString
        End Function

        ''' <summary>oItem 有下级功能</summary>
        Public Function CheckIfParent(ByVal oItem As ProcItem) As Boolean
            If oItem Is Nothing Then Return False
            ' An item counts as a parent when any item names it as ParentId, including disabled
            ' items.
            Return GetSonItems(oItem.Id).Count > 0
        End Function

        ''' <summary>上级功能号为 sGnId 的功能</summary>
        Public Function GetSonItems(ByVal sGnId As String) As List(Of ProcItem)
            ' With sGnId "", this returns the items that have no parent.
            Return Items.FindAll(Function(o) UCase(o.ParentId) = UCase(sGnId))
        End Function

        ''' <summary>按键的 SendKeys 文字, 例如 F1 为 "{F1}"</summary>
        Public Function GetKeySend(ByVal k As Keys) As String
            Select Case k
                ' These ranges rely on F1–F24, A–Z and D0–D9 each being contiguous in Keys.
                Case Keys.F1 To Keys.F24 : Return "{" & k.ToString & "}"
                ' Letters are sent in lower case, so Keys.A sends "a".
                Case Keys.A To Keys.Z : Return LCase(k.ToString)
                ' Example: for Keys.D7, k - Keys.D0 is 7, and Asc("0") + 7 gives the character
                ' "7".
                Case Keys.D0 To Keys.D9 : Return Chr(Asc("0") + k - Keys.D0)
                Case Keys.Delete : Return "{DELETE}"
                Case Keys.Insert : Return "{INSERT}"
                Case Keys.Enter : Return "{ENTER}"
                Case Keys.PageUp : Return "{PGUP}"
                Case Keys.PageDown : Return "{PGDN}"
                Case Keys.Home : Return "{HOME}"
                Case Keys.End : Return "{END}"
                Case Keys.Pause : Return "{BREAK}"
                Case Keys.Scroll : Return "{SCROLLLOCK}"
                Case Keys.Multiply : Return "{MULTIPLY}"
                Case Keys.Add : Return "{ADD}"
                Case Keys.Subtract : Return "{SUBTRACT}"
                Case Keys.Divide : Return "{DIVIDE}"
                Case Keys.Oemtilde : Return "`"
                Case Keys.OemMinus : Return "-"
                Case Keys.Oemplus : Return "="
                ' SendKeys treats brackets as special, so they are wrapped in braces to be typed
                ' literally.
                Case Keys.OemOpenBrackets : Return "{[}"
                Case Keys.OemCloseBrackets : Return "{]}"
                Case Keys.OemPipe : Return "\"
                Case Keys.OemSemicolon : Return ";"
                Case Keys.OemQuotes : Return "'"
                Case Keys.OemComma : Return ","
                Case Keys.OemQuestion : Return "/"
            End Select
            ' Any other key gives "", so nothing is sent for it.
            Return ""
        End Function

        ''' <summary>INI 文件一段中的全部 键=值, 按文件顺序</summary>
        Private Shared Function ReadSection(ByVal sFile As String, ByVal sSection As String) As List(Of String())
            Dim aRet As New List(Of String())
            ' A missing file gives an empty list, so SetFile ends up with no items.
            If Not File.Exists(sFile) Then Return aRet
            Dim sNow As String = ""
            For Each sLine As String In File.ReadAllLines(sFile, smartOneLight.Tools.AnsiEncoding)
                Dim s As String = sLine.Trim
                ' The section name is trimmed here and compared without case below.
                If s.StartsWith("[") And s.EndsWith("]") Then
                    sNow = s.Substring(1, s.Length - 2).Trim
                ElseIf UCase(sNow) = UCase(sSection) And s.Contains("=") And Not s.StartsWith(";") Then
                    ' The line is split at the first "=", so the value may contain further "="
                    ' signs. The key is trimmed but the value is left as it is.
                    aRet.Add(New String() {s.Substring(0, s.IndexOf("=")).Trim, s.Substring(s.IndexOf("=") + 1)})
                End If
            Next
            Return aRet
        End Function
    End Class
End Namespace
