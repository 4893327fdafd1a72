' Represents one SpGroupBz row as a set of InfoBase-valued properties, each holding a current
' value, an old value and a changed flag, and builds SQL text to insert, update, delete and select
' that row. The generic members find columns by reflection over public properties. A property
' returning exactly InfoBase is treated as a column, and other properties are skipped or returned
' raw. The constructors forward each InfoBase's change events through this object's own
' ValueChanging and ValueChanged events. Insert and update text is built only after the stamp
' fields and the onlyid value are refreshed, and AcceptChanges resets the old values that
' isChanged compares against.
Imports System.IO
Imports System.Data.SqlClient
<Serializable()> _
Public Class SpGroupBzInfo
    ''' <summary>
    ''' The reflection helpers reach these fields only through the public properties below. A new
    ''' column therefore needs a backing InfoBase and a matching public property. Convert looks
    ''' properties up by the lower-cased column name without IgnoreCase, so the property name must
    ''' be all lower case.
    ''' </summary>
    Private _id As New InfoBase("id", "id", "", "id", 50)
    Private _mc As New InfoBase("mc", "mc", "", "mc", 100)
    Private _issystem As New InfoBase("issystem", "issystem", "N", "issystem", 1)
    Private _other1 As New InfoBase("other1", "other1", "", "other1", 30)
    Private _other2 As New InfoBase("other2", "other2", "", "other2", 30)
    Private _otherje1 As New InfoBase("otherje1", "otherje1", 0D, "otherje1", 14, 4)
    Private _otherje2 As New InfoBase("otherje2", "otherje2", 0D, "otherje2", 14, 4)
    Private _chgdate As New InfoBase("chgdate", "chgdate", "2000-01-01", "chgdate", 10)
    Private _chgtime As New InfoBase("chgtime", "chgtime", "00:00:00", "chgtime", 8)
    Private _chgmode As New InfoBase("chgmode", "chgmode", "N", "chgmode", 1)
    Private _onlyid As New InfoBase("onlyid", "onlyid", "", "onlyid", 100)
    ''' <summary>
    ''' Being a field and not a property, it is never visited by the GetProperties loops in this
    ''' class.
    ''' </summary>
    Public Tag_o As Object
    Dim _me_Mode As SharedTools.e_me_Mode = SharedTools.e_me_Mode.newMode
    ''' <summary>
    ''' Selects which InfoBase attribute getValueS returns; the numbers matter only to its Select
    ''' Case.
    ''' </summary>
    Public Enum ValueOne As Integer
        Value = 0
        OldValue = 1
        ValueType = 2
        IsChanged = 3
        FieldName = 4
        Visible = 5
        Descriptor = 6
    End Enum
    ''' <summary>
    ''' Not an InfoBase, so getValueS returns it raw and the column loops skip it. The setter raises
    ''' ValueChanging with the old mode before assigning, then ValueChanged with the new mode, both
    ''' under the name "ME_MODE".
    ''' </summary>
    Public Property me_Mode() As SharedTools.e_me_Mode
        Get
            Return Me._me_Mode
        End Get
        Set(ByVal value As SharedTools.e_me_Mode)
            Me.VChanging("ME_MODE", _me_Mode)
            Me._me_Mode = value
            Me.VChanged("ME_MODE", Me._me_Mode)
        End Set
    End Property
    ''' <summary>
    ''' Marked NonSerialized so clone does not serialize subscribers. The copy comes back with no
    ''' listeners, and because deserialization does not run New, AddEvent is never called for it.
    ''' </summary>
    <NonSerialized()> Public Event ValueChanging(ByVal FieldName As String, ByVal value As Object)
    <NonSerialized()> Public Event ValueChanged(ByVal FieldName As String, ByVal value As Object)
    ''' <summary>
    ''' Wires handlers to the InfoBase instances held at the moment it runs. The TryCast skips
    ''' me_Mode. An InfoBase later swapped in through a property setter is not wired.
    ''' </summary>
    Private Sub AddEvent()
        Dim xInfo As InfoBase = Nothing
        Dim xP As System.Reflection.PropertyInfo
        For Each xP In Me.GetType.GetProperties
            xInfo = TryCast(xP.GetValue(Me, Nothing), InfoBase)
            If Not xInfo Is Nothing Then
                AddHandler xInfo.ValueChanging, AddressOf VChanging
                AddHandler xInfo.ValueChanged, AddressOf VChanged
            End If
        Next
    End Sub
    ''' <summary>
    ''' Forwards a field's event unchanged; the me_Mode setter also calls it directly.
    ''' </summary>
    Private Sub VChanging(ByVal FieldName As String, ByVal value As Object)
        RaiseEvent ValueChanging(FieldName, value)
    End Sub
    Private Sub VChanged(ByVal FieldName As String, ByVal value As Object)
        RaiseEvent ValueChanged(FieldName, value)
    End Sub
    ''' <summary>
    ''' The setter replaces the whole InfoBase object and does not copy its value into the existing
    ''' one.
    ''' </summary>
    Public Property id() As InfoBase
        Get
            Return Me._id
        End Get
        Set(ByVal value As InfoBase)
            Me._id = value
        End Set
    End Property
    Public Property mc() As InfoBase
        Get
            Return Me._mc
        End Get
        Set(ByVal value As InfoBase)
            Me._mc = value
        End Set
    End Property
    Public Property issystem() As InfoBase
        Get
            Return Me._issystem
        End Get
        Set(ByVal value As InfoBase)
            Me._issystem = value
        End Set
    End Property
    Public Property other1() As InfoBase
        Get
            Return Me._other1
        End Get
        Set(ByVal value As InfoBase)
            Me._other1 = value
        End Set
    End Property
    Public Property other2() As InfoBase
        Get
            Return Me._other2
        End Get
        Set(ByVal value As InfoBase)
            Me._other2 = value
        End Set
    End Property
    Public Property otherje1() As InfoBase
        Get
            Return Me._otherje1
        End Get
        Set(ByVal value As InfoBase)
            Me._otherje1 = value
        End Set
    End Property
    Public Property otherje2() As InfoBase
        Get
            Return Me._otherje2
        End Get
        Set(ByVal value As InfoBase)
            Me._otherje2 = value
        End Set
    End Property
    Public Property chgdate() As InfoBase
        Get
            Return Me._chgdate
        End Get
        Set(ByVal value As InfoBase)
            Me._chgdate = value
        End Set
    End Property
    Public Property chgtime() As InfoBase
        Get
            Return Me._chgtime
        End Get
        Set(ByVal value As InfoBase)
            Me._chgtime = value
        End Set
    End Property
    Public Property chgmode() As InfoBase
        Get
            Return Me._chgmode
        End Get
        Set(ByVal value As InfoBase)
            Me._chgmode = value
        End Set
    End Property
    Public Property onlyid() As InfoBase
        Get
            Return Me._onlyid
        End Get
        Set(ByVal value As InfoBase)
            Me._onlyid = value
        End Set
    End Property
    ''' <summary>
    ''' Writes the current date as yyyy-MM-dd text and the time as HH:mm:ss text. It then clears the
    ''' isChanged flags so the stamp alone does not flag those fields. isChanged() compares value
    ''' with oldvalue, so a stamp still counts as a change there.
    ''' </summary>
    Public Sub SetDateTime()
        Me._chgdate.value = Format(Date.Now, "yyyy-MM-dd")
        Me._chgtime.value = Format(Now(), "HH:mm:ss")
        Me._chgdate.isChanged = False
        Me._chgtime.isChanged = False
    End Sub
    ''' <summary>
    ''' 設置OnlyId值
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetOnlyId()
        ' GetOnlyId returns a comma-separated list of property names whose values are concatenated
        ' with no separator. For "id,mc" with id "A1" and mc "X", onlyid becomes "A1X". With the
        ' current "id" it is just the id text.
        Dim sOnlyId() As String = GetOnlyId().Split(","c)
        Dim S As String
        ' Reset first because the loop appends; without it repeated calls would keep growing the
        ' key.
        Me._onlyid.value = ""
        For Each S In sOnlyId
            Me._onlyid.value += getValue(S).ToString
        Next
    End Sub
    Public Sub New()
        AddEvent()
    End Sub
    ''' <summary>
    ''' Stamping happens before AddEvent, so those assignments raise nothing through this object's
    ''' events.
    ''' </summary>
    Public Sub New(ByVal dDate As Boolean)
        If dDate Then
            SetDateTime()
        End If
        AddEvent()
    End Sub
    Public Function TableName() As String
        ' Padded with spaces so callers such as CheckString can concatenate it without adding
        ' their own.
        Return " SpGroupBz "
    End Function
    ''' <summary>
    ''' Deep copy through binary serialization. Every field, including InfoBase objects and whatever
    ''' Tag_o holds, must be serializable or Serialize throws.
    ''' </summary>
    Public Function clone() As SpGroupBzInfo
        Dim m1 As New MemoryStream()
        Dim b1 As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        b1 = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter(Nothing, New System.Runtime.Serialization.StreamingContext(System.Runtime.Serialization.StreamingContextStates.Clone))
        b1.Serialize(m1, Me)
        '将流的位置清零 
        m1.Seek(0, SeekOrigin.Begin)
        '将序列化之后的二进制数据反序列化成新对象 
        Dim TestClass_2 As SpGroupBzInfo = b1.Deserialize(m1)
        m1.Close()
        Return TestClass_2
    End Function
    '取得值
    Public Function getValue(ByVal sName As String) As Object
        Return getValueS(sName, ValueOne.Value)
    End Function
    Public Function getOldValue(ByVal sName As String) As Object
        Return getValueS(sName, ValueOne.OldValue)
    End Function
    Public Function getValueDescriptor(ByVal sName As String) As Object
        Return getValueS(sName, ValueOne.Descriptor)
    End Function
    Public Function getValueVisible(ByVal sName As String) As Object
        Return getValueS(sName, ValueOne.Visible)
    End Function
    Public Function getValueFieldName(ByVal sName As String) As Object
        Return getValueS(sName, ValueOne.FieldName)
    End Function
    Public Function getValueIsChanged(ByVal sName As String) As Object
        Return getValueS(sName, ValueOne.IsChanged)
    End Function
    Public Function getValueType(ByVal sName As String) As Object
        Return getValueS(sName, ValueOne.ValueType)
    End Function
    ''' <summary>
    ''' The property is found case-insensitively, so "ID" and "id" both resolve, and an unknown name
    ''' gives Nothing. The type check is exact. A property that is not exactly InfoBase, such as
    ''' me_Mode, is returned as it is, whatever GetValueOne asks for.
    ''' </summary>
    Public Function getValueS(ByVal sName As String, ByVal GetValueOne As ValueOne) As Object
        Dim xP As System.Reflection.PropertyInfo
        Dim Value As Object
        Dim vInfo As InfoBase
        xP = Me.GetType.GetProperty(sName, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
        If xP Is Nothing Then Return Nothing
        Value = xP.GetValue(Me, Nothing)
        If Value.GetType IsNot GetType(InfoBase) Then
            Return Value
        Else
            vInfo = xP.GetValue(Me, Nothing)
            Select Case GetValueOne
                Case ValueOne.Value
                    Return vInfo.value
                Case ValueOne.OldValue
                    Return vInfo.oldvalue
                Case ValueOne.ValueType
                    Return vInfo.valueType
                Case ValueOne.Descriptor
                    Return vInfo.Descriptor
                Case ValueOne.FieldName
                    Return vInfo.fieldName
                Case ValueOne.Visible
                    Return vInfo.visible
                Case ValueOne.IsChanged
                    Return vInfo.isChanged
                Case Else
                    Return Nothing
            End Select
        End If
    End Function
    ''' <summary>
    ''' Same lookup as getValueS, but returns Nothing for unknown names and for properties that are
    ''' not InfoBase.
    ''' </summary>
    Public Function getInfoBase(ByVal sName As String) As InfoBase
        Dim xP As System.Reflection.PropertyInfo
        Dim Value As Object
        Dim vInfo As InfoBase
        xP = Me.GetType.GetProperty(sName, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
        If xP Is Nothing Then Return Nothing
        Value = xP.GetValue(Me, Nothing)
        If Value.GetType IsNot GetType(InfoBase) Then
            Return Nothing
        Else
            vInfo = xP.GetValue(Me, Nothing)
            Return vInfo
        End If
    End Function
    ''' <summary>
    ''' Runs each field's own check in property order and stops at the first InfoBase that reports a
    ''' problem. That field is returned, and Nothing means every field passed. The two flags are
    ''' passed through unchanged.
    ''' </summary>
    Public Function checkIsOk(Optional ByVal disShowMessageBox As Boolean = True, Optional ByVal disFocus As Boolean = True) As InfoBase
        Dim xP As System.Reflection.PropertyInfo
        Dim Value As Object
        Dim vInfo As InfoBase
        For Each xP In Me.GetType.GetProperties
            Value = xP.GetValue(Me, Nothing)
            If Value.GetType Is GetType(InfoBase) Then
                vInfo = DirectCast(Value, InfoBase)
                vInfo = vInfo.checkIsOk(disShowMessageBox, disFocus)
                If vInfo IsNot Nothing Then Return vInfo
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Both steps are on by default. Pass False to keep an existing stamp or onlyid, for example
    ''' one set by hand. This overload hands Nothing as the key to MakeDbInsert.
    ''' </summary>
    Public Function InsertString(ByVal sOnlyidList As String, ByVal sNoInsert As String, Optional dAutoOnlyid As Boolean = True, Optional dAutoChgDate As Boolean = True) As String
        If dAutoChgDate = True Then SetDateTime()
        If dAutoOnlyid = True Then SetOnlyId()
        Return SharedTools.MakeDbInsert(Me, Nothing, sOnlyidList, sNoInsert)
    End Function
    ''' <summary>
    ''' Same as the overload above but passes an explicit onlyid value through to MakeDbInsert.
    ''' </summary>
    Public Function InsertString(ByVal sOnlyId As String, ByVal sOnlyidList As String, ByVal sNoInsert As String, Optional dAutoOnlyid As Boolean = True, Optional dAutoChgDate As Boolean = True) As String
        If dAutoChgDate = True Then SetDateTime()
        If dAutoOnlyid = True Then SetOnlyId()
        Return SharedTools.MakeDbInsert(Me, sOnlyId, sOnlyidList, sNoInsert)
    End Function
    Public Function UpdateString(ByVal sUpdateString As String, ByVal sWhereFieldList As String, ByVal sNoUpDate As String, ByVal sWhere As String, Optional dAutoOnlyid As Boolean = True, Optional dAutoChgDate As Boolean = True) As String
        If dAutoChgDate = True Then SetDateTime()
        If dAutoOnlyid = True Then SetOnlyId()
        Return SharedTools.MakeDbUpdate(Me, sUpdateString, sWhereFieldList, sNoUpDate, sWhere)
    End Function
    ''' <summary>
    ''' Passes Nothing for both the custom update text and the where clause, leaving MakeDbUpdate to
    ''' build them from sWhereFieldList.
    ''' </summary>
    Public Function UpdateString(ByVal sWhereFieldList As String, ByVal sNoUpDate As String, Optional dAutoOnlyid As Boolean = True, Optional dAutoChgDate As Boolean = True) As String
        If dAutoChgDate = True Then SetDateTime()
        If dAutoOnlyid = True Then SetOnlyId()
        Return SharedTools.MakeDbUpdate(Me, Nothing, sWhereFieldList, sNoUpDate, Nothing)
    End Function
    ''' <summary>
    ''' sWhere has no declared type. If the text is not empty and contains no "WHERE" anywhere,
    ''' case-insensitively, " Where " is prepended: "id='A'" gives "Delete from SpGroupBz  Where
    ''' id='A'". Text already containing WHERE passes through unchanged. An empty string gives a
    ''' statement with no filter.
    ''' </summary>
    Public Function DeleteString(ByVal sWhere) As String '刪除
        Dim sWhere_s As String
        If Not UCase(sWhere).Contains("WHERE") And sWhere <> "" Then
            sWhere_s = " Where " + sWhere
        Else
            sWhere_s = sWhere
        End If
        Return "Delete from SpGroupBz " + sWhere_s
    End Function
    '取單個值
    Public Function GetOneString(ByVal sSelect As String, ByVal sWhere As String) As String
        Return GetOne(sSelect, sWhere, Nothing, Nothing)
    End Function
    Public Function GetOneString(ByVal sSelect As String, ByVal sFieldList As String, ByVal sValueList As String) As String
        Return GetOne(sSelect, Nothing, sFieldList, sValueList)
    End Function
    '取某幾個值
    Public Function GetMoreString(ByVal sSelect As String, ByVal sWhere As String) As String
        Return GetMore(sSelect, sWhere, Nothing, Nothing)
    End Function
    Public Function GetMoreString(ByVal sSelect As String, ByVal sFieldList As String, ByVal sValueList As String) As String
        Return GetMore(sSelect, Nothing, sFieldList, sValueList)
    End Function
    ''' <summary>
    ''' A Nothing sWhere selects the field/value path through GetSelectWhere. Otherwise the same
    ''' WHERE prefix rule as DeleteString applies. For example, ("mc", "id='A'") yields "Select Top
    ''' 1 mc from SpGroupBz  Where id='A'". Any failure is rethrown as ApplicationException with the
    ''' same message and the original as inner exception.
    ''' </summary>
    Private Function GetOne(ByVal sSelect As String, ByVal sWhere As String, ByVal sFieldList As String, ByVal sValueList As String) As String
        Dim dString As String
        Dim sWhere_s As String = ""
        Try
            If sWhere Is Nothing Then
                sWhere_s = SharedTools.GetSelectWhere(sFieldList, sValueList)
            Else
                If Not UCase(sWhere).Contains("WHERE") And sWhere <> "" Then
                    sWhere_s = " Where " + sWhere
                Else
                    sWhere_s = sWhere
                End If
            End If
            dString = "Select Top 1 " + sSelect + " from SpGroupBz " + sWhere_s
            Return dString
        Catch ex As Exception
            Throw New ApplicationException(ex.Message, ex)
        Finally
        End Try
    End Function
    ''' <summary>
    ''' Identical to GetOne except there is no Top 1, so every matching row is selected.
    ''' </summary>
    Private Function GetMore(ByVal sSelect As String, ByVal sWhere As String, ByVal sFieldList As String, ByVal sValueList As String) As String
        Dim dString As String
        Dim sWhere_s As String = ""
        Try
            If sWhere Is Nothing Then
                sWhere_s = SharedTools.GetSelectWhere(sFieldList, sValueList)
            Else
                If Not UCase(sWhere).Contains("WHERE") And sWhere <> "" Then
                    sWhere_s = " Where " + sWhere
                Else
                    sWhere_s = sWhere
                End If
            End If
            dString = "Select  " + sSelect + " from SpGroupBz " + sWhere_s
            Return dString
        Catch ex As Exception
            Throw New ApplicationException(ex.Message, ex)
        Finally
        End Try
    End Function
    ''' <summary>
    ''' Fills this instance, not a new one, and returns Me. The row is read by vInfo.fieldName, not
    ''' by column name, so each matched field's fieldName must also be a column of the row. Each
    ''' matched field ends with oldvalue equal to value, unchanged and visible. Nothing is returned
    ''' when no column matched any property.
    ''' </summary>
    Public Function Convert(ByVal dRow As DataRow) As SpGroupBzInfo
        If dRow Is Nothing Then Return Nothing
        Dim bContinue As Boolean = False
        For Each xCol As DataColumn In dRow.Table.Columns
            Dim xP = Me.GetType.GetProperty(LCase(xCol.ColumnName))
            If Not xP Is Nothing Then
                Dim vInfo As InfoBase = xP.GetValue(Me, Nothing)
                vInfo.value = dRow(vInfo.fieldName)
                vInfo.oldvalue = dRow(vInfo.fieldName)
                vInfo.isChanged = False
                vInfo.visible = True
                bContinue = True
            End If
        Next
        If bContinue = True Then
            Return Me
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Each item is read late-bound through its name and value members. bContinue is set for every
    ''' entry, so any non-empty list returns Me even when no name matched a property.
    ''' </summary>
    Public Function Convert(ByVal Reader As ArrayList) As SpGroupBzInfo
        If Reader Is Nothing Then Return Nothing
        Dim bContinue As Boolean = False
        For i As Integer = 0 To Reader.Count - 1
            bContinue = True
            Dim xP = Me.GetType.GetProperty(LCase(Reader(i).name))
            If Not xP Is Nothing Then
                Dim vInfo As InfoBase = xP.GetValue(Me, Nothing)
                vInfo.value = Reader(i).value
                vInfo.oldvalue = Reader(i).value
                vInfo.isChanged = False
                vInfo.visible = True
            End If
        Next
        If bContinue = True Then
            Return Me
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Copies from the passed instance, not from Me, into the row. Only columns whose lower-cased
    ''' name matches a property are written, and each value is converted by SharedTools.ReturnValue.
    ''' </summary>
    Public Sub Convert(ByVal _SpGroupBzInfo As SpGroupBzInfo, ByRef dRow As DataRow)
        If dRow Is Nothing Then Exit Sub
        Dim bContinue As Boolean = False
        For Each xCol As DataColumn In dRow.Table.Columns
            Dim xP = _SpGroupBzInfo.GetType.GetProperty(LCase(xCol.ColumnName))
            If Not xP Is Nothing Then
                Dim vInfo As InfoBase = xP.GetValue(_SpGroupBzInfo, Nothing)
                dRow(vInfo.fieldName) = SharedTools.ReturnValue(vInfo)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Names are matched case-insensitively. Unknown names and properties that are not InfoBase are
    ''' ignored silently. The assignment is late-bound, so it goes through InfoBase's own value
    ''' member.
    ''' </summary>
    Public Sub SetValue(ByVal sName As String, ByVal value As Object)
        Dim xP As System.Reflection.PropertyInfo
        Dim o As Object
        xP = Me.GetType.GetProperty(sName, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
        If xP Is Nothing Then Exit Sub
        o = xP.GetValue(Me, Nothing)
        If o.GetType Is GetType(InfoBase) Then
            o.value = value
        End If
    End Sub
    ''' <summary>
    ''' Makes the current values the new baseline, so isChanged() returns False until a value is
    ''' altered again.
    ''' </summary>
    Public Sub AcceptChanges()
        Dim xP As System.Reflection.PropertyInfo
        Dim o As Object
        Dim vInfo As InfoBase
        For Each xP In Me.GetType.GetProperties
            o = xP.GetValue(Me, Nothing)
            If o.GetType Is GetType(InfoBase) Then
                vInfo = o
                vInfo.oldvalue = vInfo.value
                vInfo.isChanged = False
            End If
        Next
    End Sub
    Public Function GetOnlyidAnd() As String
        ' Builds the key condition from the names in GetOnlyId; CheckString appends it after "
        ' Where ".
        Return SharedTools.MakeOnlyidString(Me, GetOnlyId())
    End Function
    ''' <summary>
    ''' The result depends only on the table being non-null with at least one row.
    ''' </summary>
    Public Function iFExistInTab(ByVal oTab As DataTable) As Boolean
        Dim isFind As Boolean = False
        If oTab Is Nothing Then Return isFind
        If oTab.Rows.Count <= 0 Then Return isFind

        Return True
    End Function
    Public Function CheckString() As String
        ' Produces "Select Top 1 'Y' from   SpGroupBz  Where " followed by the key condition. A
        ' returned row means a record with this key exists.
        Return "Select Top 1 'Y' from  " + TableName() + " Where " + GetOnlyidAnd()
    End Function
    Public Function CheckHaveRun() As String
        ' Uses "id" as the where field list and excludes no fields. The default flags also refresh
        ' the stamps and onlyid.
        Return UpdateString(GetOnlyId(), "")
    End Function
    Public Function CheckNoHaveRun() As String
        ' Two strings resolve to the first InsertString overload, so "id" becomes sOnlyidList and
        ' no field is excluded.
        Return InsertString(GetOnlyId(), "")
    End Function
    ''' <summary>
    ''' Accepts any object. It copies each InfoBase it exposes by that InfoBase's name, which must
    ''' equal a property name here; fieldName plays no part in the match.
    ''' </summary>
    Public Sub CopyValuesToMe(ByVal oInfo As Object)
        Dim xP As System.Reflection.PropertyInfo
        Dim mInfo As InfoBase
        If oInfo Is Nothing Then Exit Sub
        For Each xP In oInfo.GetType.GetProperties
            mInfo = TryCast(xP.GetValue(oInfo, Nothing), InfoBase)
            If Not mInfo Is Nothing Then
                SetValue(mInfo.name, mInfo.value)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Compares value with oldvalue by Equals and ignores the isChanged flags. Types matter: a text
    ''' "1" against a number 1 counts as changed. Nothing against Nothing counts as unchanged.
    ''' </summary>
    Public Function isChanged() As Boolean
        Dim xP As System.Reflection.PropertyInfo
        Dim xInfo As InfoBase
        Dim Value As Object
        For Each xP In Me.GetType.GetProperties
            Value = xP.GetValue(Me, Nothing)
            If Value.GetType Is GetType(InfoBase) Then
                xInfo = DirectCast(Value, InfoBase)
                If Not xInfo Is Nothing Then
                    If Not xInfo.value Is Nothing Then
                        If Not xInfo.value.Equals(xInfo.oldvalue) Then Return True
                    Else
                        If Not xInfo.oldvalue Is Nothing Then
                            If Not xInfo.oldvalue.Equals(xInfo.value) Then Return True
                        End If
                    End If
                End If
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' The list holds the live InfoBase objects, so editing an entry edits this instance.
    ''' </summary>
    Public Function getPropertyList() As List(Of InfoBase)
        Dim xP As System.Reflection.PropertyInfo
        Dim xInfo As InfoBase
        Dim xList As New List(Of InfoBase)
        Dim Value As Object
        For Each xP In Me.GetType.GetProperties
            Value = xP.GetValue(Me, Nothing)
            If Value.GetType Is GetType(InfoBase) Then
                xInfo = DirectCast(Value, InfoBase)
                xList.Add(xInfo)
            End If
        Next
        Return xList
    End Function
    ''' <summary>
    ''' Comma-separated key names used by SetOnlyId, GetOnlyidAnd and the Check methods; only "id"
    ''' at present.
    ''' </summary>
    Public Function GetOnlyId() As String
        Return "id"
    End Function
End Class
