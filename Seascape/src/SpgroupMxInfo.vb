Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization
<Serializable()> Public Class SpgroupMxInfo
    ''' <summary>
    ''' Each InfoBase field is created in both constructors and exposed through a public property;
    ''' the reflection helpers below reach the values only through those properties, so adding a
    ''' column means adding a field, a property and an initializer in both constructors.
    ''' </summary>
    Private _id As InfoBase
    Private _parentid As InfoBase
    Private _parentbz As InfoBase
    Private _spno As InfoBase
    Private _rowIndex As InfoBase
    Private _jg As InfoBase
    Private _ishaveson As InfoBase
    Private _other1 As InfoBase
    Private _other2 As InfoBase
    Private _otherje1 As InfoBase
    Private _otherje2 As InfoBase
    Private _chgdate As InfoBase
    Private _chgtime As InfoBase
    Private _chgmode As InfoBase
    Private _onlyid As InfoBase
    ''' <summary>
    ''' Starts as newMode in both constructors; as an enum it is skipped by every loop below that
    ''' looks for InfoBase properties.
    ''' </summary>
    Private _me_Mode As SharedTools.e_me_Mode
    ''' <summary>
    ''' A public field, so GetProperties never returns it and the reflection loops ignore it, but
    ''' clone still serializes it, so anything stored here must be serializable or clone throws.
    ''' </summary>
    Public Tag_o As Object
    Property me_Mode() As SharedTools.e_me_Mode
        Get
            Return _me_Mode
        End Get
        Set(ByVal value As SharedTools.e_me_Mode)
            ' Listeners get the old mode in ValueChanging and the new mode in ValueChanged, both
            ' under the name "ME_MODE".
            VChanging("ME_MODE", _me_Mode)
            _me_Mode = value
            VChanged("ME_MODE", _me_Mode)
        End Set
    End Property
    ''' <summary>
    ''' NonSerialized keeps subscribers out of clone's serialized graph, so a clone starts with no
    ''' external listeners.
    ''' </summary>
    <NonSerialized()> Public Event ValueChanging As ValueChangingEventHandler
    <NonSerialized()> Public Event ValueChanged As ValueChangedEventHandler

    ''' <summary>
    ''' Hooks each InfoBase's change events to VChanging/VChanged so a single subscription on this
    ''' object sees edits to any field. It must run after every field is assigned, because a
    ''' property still returning Nothing fails TryCast and is skipped. An InfoBase later swapped in
    ''' through a property setter is not hooked.
    ''' </summary>
    Private Sub AddEvent()
        Dim FV As InfoBase = Nothing
        Dim pV As System.Reflection.PropertyInfo
        For Each pV In Me.GetType().GetProperties()
            FV = TryCast(pV.GetValue(Me, Nothing), InfoBase)
            If Not (FV Is Nothing) Then
                AddHandler FV.ValueChanging, AddressOf VChanging
                AddHandler FV.ValueChanged, AddressOf VChanged
            End If
        Next
    End Sub

    ''' <summary>
    ''' Passing True stamps chgdate/chgtime before AddEvent, so that stamp raises none of this
    ''' object's events.
    ''' </summary>
    Public Sub New(ByVal dDate As Boolean)
        _id = New InfoBase("id", "id", "", "id", 50, 0)
        _parentid = New InfoBase("parentid", "parentid", "", "parentid", 10, 0)
        _parentbz = New InfoBase("parentbz", "parentbz", "", "parentbz", 10, 0)
        _spno = New InfoBase("spno", "spno", "", "spno", 50, 0)
        _rowIndex = New InfoBase("rowindex", "rowindex", "", "rowIndex", 10, 0)
        _jg = New InfoBase("jg", "jg", CDec(0), "jg", 14, 4)
        _ishaveson = New InfoBase("ishaveson", "ishaveson", "N", "ishaveson", 1, 0)
        _other1 = New InfoBase("other1", "other1", "", "other1", 30, 0)
        _other2 = New InfoBase("other2", "other2", "", "other2", 30, 0)
        _otherje1 = New InfoBase("otherje1", "otherje1", CDec(0), "otherje1", 14, 4)
        _otherje2 = New InfoBase("otherje2", "otherje2", CDec(0), "otherje2", 14, 4)
        _chgdate = New InfoBase("chgdate", "chgdate", "2000-01-01", "chgdate", 10, 0)
        _chgtime = New InfoBase("chgtime", "chgtime", "00:00:00", "chgtime", 8, 0)
        _chgmode = New InfoBase("chgmode", "chgmode", "N", "chgmode", 1, 0)
        _onlyid = New InfoBase("onlyid", "onlyid", "", "onlyid", 100, 0)


        '默认为新增记录
        _me_Mode = SharedTools.e_me_Mode.newMode
        If dDate Then
            SetDateTime()
        End If
        AddEvent()
    End Sub
    ''' <summary>
    ''' Same initialization as the other constructor but without the date stamp; keep the two field
    ''' lists identical.
    ''' </summary>
    Public Sub New()
        _id = New InfoBase("id", "id", "", "id", 50, 0)
        _parentid = New InfoBase("parentid", "parentid", "", "parentid", 10, 0)
        _parentbz = New InfoBase("parentbz", "parentbz", "", "parentbz", 10, 0)
        _spno = New InfoBase("spno", "spno", "", "spno", 50, 0)
        _rowIndex = New InfoBase("rowindex", "rowindex", "", "rowIndex", 10, 0)
        _jg = New InfoBase("jg", "jg", CDec(0), "jg", 14, 4)
        _ishaveson = New InfoBase("ishaveson", "ishaveson", "N", "ishaveson", 1, 0)
        _other1 = New InfoBase("other1", "other1", "", "other1", 30, 0)
        _other2 = New InfoBase("other2", "other2", "", "other2", 30, 0)
        _otherje1 = New InfoBase("otherje1", "otherje1", CDec(0), "otherje1", 14, 4)
        _otherje2 = New InfoBase("otherje2", "otherje2", CDec(0), "otherje2", 14, 4)
        _chgdate = New InfoBase("chgdate", "chgdate", "2000-01-01", "chgdate", 10, 0)
        _chgtime = New InfoBase("chgtime", "chgtime", "00:00:00", "chgtime", 8, 0)
        _chgmode = New InfoBase("chgmode", "chgmode", "N", "chgmode", 1, 0)
        _onlyid = New InfoBase("onlyid", "onlyid", "", "onlyid", 100, 0)


        '默认为新增记录
        _me_Mode = SharedTools.e_me_Mode.newMode
        '不设置日期时间
        AddEvent()
    End Sub

    ''' <summary>
    ''' Padded with spaces so it can be concatenated straight into SQL, as CheckString does;
    ''' DeleteString, GetOne and GetMore spell the table name themselves.
    ''' </summary>
    Public Function TableName() As String
        Return " SpgroupMx "
    End Function

    '''复制对象,设置后，修改复制品，被复制的数据不变
    Public Function clone() As SpgroupMxInfo
        ' Deep copy by BinaryFormatter round trip: every InfoBase is serialized and rebuilt, so
        ' editing the copy never touches the original. Deserialization runs no constructor, so
        ' AddEvent is not called for the copy.
        Dim myStream As New MemoryStream()
        Dim bFormatter As New BinaryFormatter(Nothing, New StreamingContext(StreamingContextStates.Clone))
        bFormatter.Serialize(myStream, Me)
        myStream.Seek(0, SeekOrigin.Begin)
        ' Deserialize returns Object; the assignment relies on implicit narrowing to
        ' SpgroupMxInfo.
        clone = bFormatter.Deserialize(myStream)
        myStream.Close()
    End Function

    Public Sub SetDateTime()
        ' Writes strings in the same "yyyy-MM-dd" and 24-hour "HH:mm:ss" shapes as the constructor
        ' defaults.
        _chgdate.value = Format(Now, "yyyy-MM-dd")
        _chgtime.value = Format(Now, "HH:mm:ss")
        ' Clears the isChanged flags so the stamp is not counted as an edit, but oldvalue is left
        ' alone, so the isChanged() method, which compares value with oldvalue, can still report a
        ' change.
        _chgdate.isChanged = False
        _chgtime.isChanged = False
    End Sub
    Public Sub SetOnlyId()
        '此处缺省用cOnlyId属性内容也可以改为Key属性或其他属性等属性组合的内容
        Dim sOnlyid As String = GetOnlyId()
        ' GetOnlyId returns "id", so the list has one entry and onlyid becomes the id value as
        ' text. With "spno,rowindex" the values would be joined with no separator, e.g. "A1" and
        ' "3" give "A13". A name with no matching property makes getValue return Nothing and
        ' ToString then throws.
        Dim sOnlyidList() As String = sOnlyid.Split(",")
        Dim sKey As String
        _onlyid.value = ""
        For Each sKey In sOnlyidList
            _onlyid.value += getValue(sKey).ToString
        Next
    End Sub
#Region "事件"
    Public Delegate Sub ValueChangingEventHandler(ByVal FieldName As String, ByVal value As Object)
    Public Delegate Sub ValueChangedEventHandler(ByVal FieldName As String, ByVal value As Object)
    ''' <summary>
    ''' Relays an InfoBase change as this object's ValueChanging with the same field name and value.
    ''' </summary>
    Private Sub VChanging(ByVal FieldName As String, ByVal value As Object)
        RaiseEvent ValueChanging(FieldName, value)
    End Sub
    Private Sub VChanged(ByVal FieldName As String, ByVal value As Object)
        RaiseEvent ValueChanged(FieldName, value)
    End Sub
#End Region
#Region " 属性 "
    ''' <summary>
    ''' Setters only replace the stored object; they neither hook its events nor accept Nothing
    ''' safely, since the loops below call GetType on every property value.
    ''' </summary>
    Property id() As InfoBase
        Get
            Return _id
        End Get
        Set(ByVal Value As InfoBase)
            _id = Value
        End Set
    End Property
    Property parentid() As InfoBase
        Get
            Return _parentid
        End Get
        Set(ByVal Value As InfoBase)
            _parentid = Value
        End Set
    End Property
    Property parentbz() As InfoBase
        Get
            Return _parentbz
        End Get
        Set(ByVal Value As InfoBase)
            _parentbz = Value
        End Set
    End Property
    Property spno() As InfoBase
        Get
            Return _spno
        End Get
        Set(ByVal Value As InfoBase)
            _spno = Value
        End Set
    End Property
    ''' <summary>
    ''' Property names are lowercase because the DataRow and ArrayList Convert methods look them up
    ''' by lowercased column name with a case-sensitive GetProperty, so "rowIndex" as a property
    ''' name would never be matched.
    ''' </summary>
    Property rowindex() As InfoBase
        Get
            Return _rowIndex
        End Get
        Set(ByVal Value As InfoBase)
            _rowIndex = Value
        End Set
    End Property
    Property jg() As InfoBase
        Get
            Return _jg
        End Get
        Set(ByVal Value As InfoBase)
            _jg = Value
        End Set
    End Property
    Property ishaveson() As InfoBase
        Get
            Return _ishaveson
        End Get
        Set(ByVal Value As InfoBase)
            _ishaveson = Value
        End Set
    End Property
    Property other1() As InfoBase
        Get
            Return _other1
        End Get
        Set(ByVal Value As InfoBase)
            _other1 = Value
        End Set
    End Property
    Property other2() As InfoBase
        Get
            Return _other2
        End Get
        Set(ByVal Value As InfoBase)
            _other2 = Value
        End Set
    End Property
    Property otherje1() As InfoBase
        Get
            Return _otherje1
        End Get
        Set(ByVal Value As InfoBase)
            _otherje1 = Value
        End Set
    End Property
    Property otherje2() As InfoBase
        Get
            Return _otherje2
        End Get
        Set(ByVal Value As InfoBase)
            _otherje2 = Value
        End Set
    End Property
    Property chgdate() As InfoBase
        Get
            Return _chgdate
        End Get
        Set(ByVal Value As InfoBase)
            _chgdate = Value
        End Set
    End Property
    Property chgtime() As InfoBase
        Get
            Return _chgtime
        End Get
        Set(ByVal Value As InfoBase)
            _chgtime = Value
        End Set
    End Property
    Property chgmode() As InfoBase
        Get
            Return _chgmode
        End Get
        Set(ByVal Value As InfoBase)
            _chgmode = Value
        End Set
    End Property
    Property onlyid() As InfoBase
        Get
            Return _onlyid
        End Get
        Set(ByVal Value As InfoBase)
            _onlyid = Value
        End Set
    End Property

#End Region

#Region "值处理器"
    ''' <summary>
    ''' Selects which attribute of an InfoBase getValueS returns.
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
    Public Function getValueS(ByVal sName As String, ByVal GetValueOne As ValueOne) As Object
        Dim p As System.Reflection.PropertyInfo
        ' Lookup ignores case, so "SPNO" and "spno" reach the same property; an unknown name
        ' returns Nothing.
        p = Me.GetType().GetProperty(sName, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Public + Reflection.BindingFlags.Instance)
        If p Is Nothing Then
            Return Nothing
        End If
        Dim dd As Object
        dd = p.GetValue(Me, Nothing)
        ' Exact type comparison: a property of any other type, including a class derived from
        ' InfoBase, is returned as its raw value whatever GetValueOne asks for;
        ' getValueS("me_mode", Descriptor) returns the enum itself.
        If dd.GetType IsNot GetType(InfoBase) Then
            Return dd
        End If
        Dim Ix As InfoBase
        Ix = p.GetValue(Me, Nothing)
        Select GetValueOne
            Case ValueOne.Value
                Return Ix.value
            Case ValueOne.OldValue
                Return Ix.oldvalue
            Case ValueOne.ValueType
                Return Ix.valueType
            Case ValueOne.Descriptor
                Return Ix.Descriptor
            Case ValueOne.FieldName
                Return Ix.fieldName
            Case ValueOne.Visible
                Return Ix.visible
            Case ValueOne.IsChanged
                Return Ix.isChanged
        End Select
        ' Reached only for a GetValueOne outside the listed enum members.
        Return Nothing
    End Function
    ''' <summary>
    ''' Same lookup as getValueS but hands back the live InfoBase, so callers can change this object
    ''' through it; non-InfoBase properties give Nothing.
    ''' </summary>
    Public Function getInfoBase(ByVal sName As String) As InfoBase
        Dim p As System.Reflection.PropertyInfo
        p = Me.GetType().GetProperty(sName, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Public + Reflection.BindingFlags.Instance)
        If p Is Nothing Then
            Return Nothing
        End If
        Dim dd As Object
        dd = p.GetValue(Me, Nothing)
        If dd.GetType IsNot GetType(InfoBase) Then
            Return Nothing
        End If
        Dim Ix As InfoBase
        Ix = p.GetValue(Me, Nothing)
        Return Ix
    End Function
    Public Function checkIsOk(Optional ByVal disShowMessageBox As Boolean = True, Optional ByVal disFocus As Boolean = True) As InfoBase
        Dim p As System.Reflection.PropertyInfo
        '循环将所有为InfoBase的属性取出来
        Dim dd As Object
        Dim bi As InfoBase
        ' Stops at the first InfoBase whose own check returns non-Nothing and returns it; Nothing
        ' means every field passed. GetProperties order is not guaranteed, so which failing field
        ' is reported first is not fixed.
        For Each p In Me.GetType().GetProperties()
            dd = p.GetValue(Me, Nothing)
            If dd.GetType Is GetType(InfoBase) Then
                bi = CType(dd, InfoBase).checkIsOk(disShowMessageBox, disFocus)
                If Not bi Is Nothing Then
                    Return bi
                End If
            End If
        Next
        Return Nothing
    End Function

    Public Function InsertString(ByVal sOnlyidList As String, ByVal sNoInsert As String, Optional ByVal dAutoOnlyid As Boolean = True, Optional ByVal dAutoChgDate As Boolean = True) As String
        '此处缺省用id属性内容也可以改为Key属性或其他属性等属性组合的内容
        If dAutoChgDate Then SetDateTime()
        If dAutoOnlyid Then SetOnlyId()
        Return SharedTools.MakeDbInsert(Me, Nothing, sOnlyidList, sNoInsert)
    End Function
    ''' <summary>
    ''' Same as the other overload but passes an explicit sOnlyId to MakeDbInsert instead of
    ''' Nothing.
    ''' </summary>
    Public Function InsertString(ByVal sOnlyId As String, ByVal sOnlyidList As String, ByVal sNoInsert As String, Optional ByVal dAutoOnlyid As Boolean = True, Optional ByVal dAutoChgDate As Boolean = True) As String
        If dAutoChgDate Then SetDateTime()
        If dAutoOnlyid Then SetOnlyId()
        Return SharedTools.MakeDbInsert(Me, sOnlyId, sOnlyidList, sNoInsert)
    End Function
    Public Function UpdateString(ByVal sUpdateString As String, ByVal sWhereFieldList As String, ByVal sNoUpDate As String, ByVal sWhere As String, Optional ByVal dAutoOnlyid As Boolean = True, Optional ByVal dAutoChgDate As Boolean = True) As String
        '此处缺省用id属性内容也可以改为Key属性或其他属性等属性组合的内容
        If dAutoChgDate Then SetDateTime()
        If dAutoOnlyid Then SetOnlyId()
        Return SharedTools.MakeDbUpdate(Me, sUpdateString, sWhereFieldList, sNoUpDate, sWhere)
    End Function
    ''' <summary>
    ''' Short form: no custom update text and no extra where clause, only the field list and
    ''' exclusions.
    ''' </summary>
    Public Function UpdateString(ByVal sWhereFieldList As String, ByVal sNoUpDate As String, Optional ByVal dAutoOnlyid As Boolean = True, Optional ByVal dAutoChgDate As Boolean = True) As String
        '此处缺省用id属性内容也可以改为Key属性或其他属性等属性组合的内容
        If dAutoChgDate Then SetDateTime()
        If dAutoOnlyid Then SetOnlyId()
        Return SharedTools.MakeDbUpdate(Me, Nothing, sWhereFieldList, sNoUpDate, Nothing)
    End Function
    Public Function DeleteString(ByVal sWhere) As String
        Dim sSQL As String
        ' " Where " is added only when the text is non-empty and contains no "WHERE" in any case;
        ' "id='5'" gives "Delete from SpgroupMx  Where id='5'", while "where id='5'" is used
        ' unchanged. An empty condition yields a delete with no filter, and the letters WHERE
        ' anywhere in the text, even inside a value, suppress the prefix.
        If Not UCase(sWhere).Contains("WHERE") And sWhere <> "" Then
            sSQL = " Where " + sWhere
        Else
            sSQL = sWhere
        End If
        Return "Delete from SpgroupMx " + sSQL
    End Function

    ''' <summary>
    ''' The overloads differ only in whether the filter is given as where text or as field and value
    ''' lists; GetOne picks the path by whether sWhere is Nothing, so passing "" means no filter
    ''' rather than the list form.
    ''' </summary>
    Public Function GetOneString(ByVal sSelect As String, ByVal sWhere As String) As String
        Return GetOne(sSelect, sWhere, Nothing, Nothing)
    End Function
    Public Function GetOneString(ByVal sSelect As String, ByVal sFieldList As String, ByVal sValueList As String) As String
        Return GetOne(sSelect, Nothing, sFieldList, sValueList)
    End Function
    Public Function GetMoreString(ByVal sSelect As String, ByVal sWhere As String) As String
        Return GetMore(sSelect, sWhere, Nothing, Nothing)
    End Function
    Public Function GetMoreString(ByVal sSelect As String, ByVal sFieldList As String, ByVal sValueList As String) As String
        Return GetMore(sSelect, Nothing, sFieldList, sValueList)
    End Function
    Private Function GetOne(ByVal sSelect As String, ByVal sWhere As String, ByVal sFieldList As String, ByVal sValueList As String) As String
        Dim sReturn As String
        Dim sSQL As String

        sSQL = ""

        Try
            If sWhere Is Nothing Then
                sSQL = SharedTools.GetSelectWhere(sFieldList, sValueList)
            Else
                ' Same prefix rule as DeleteString.
                If Not UCase(sWhere).Contains("WHERE") And sWhere <> "" Then
                    sSQL = " Where " & sWhere
                Else
                    sSQL = sWhere
                End If
            End If
            ' TOP limits the result to one row in databases that accept that syntax.
            sReturn = "Select Top 1 " + sSelect + " from SpgroupMx " + sSQL
            Return sReturn
        Catch ex As Exception
            ' Any failure is rethrown as ApplicationException with the same message and the
            ' original as inner exception.
            Throw New ApplicationException(ex.Message, ex)
        Finally
        End Try
    End Function

    Private Function GetMore(ByVal sSelect As String, ByVal sWhere As String, ByVal sFieldList As String, ByVal sValueList As String) As String
        Dim sReturn As String
        Dim sSQL As String

        sSQL = ""

        Try
            If sWhere Is Nothing Then
                sSQL = SharedTools.GetSelectWhere(sFieldList, sValueList)
            Else
                If Not UCase(sWhere).Contains("WHERE") And sWhere <> "" Then
                    sSQL = " Where " & sWhere
                Else
                    sSQL = sWhere
                End If
            End If
            ' Same as GetOne without the row limit.
            sReturn = "Select  " + sSelect + " from SpgroupMx " + sSQL
            Return sReturn
        Catch ex As Exception
            Throw New ApplicationException(ex.Message, ex)
        Finally
        End Try
    End Function
    ''' <summary>
    ''' 通过查询的DataRow填充本身属性,注意,非本表字段不会附加,直接跳过
    ''' </summary>
    Public Function Convert(ByVal dRow As DataRow) As SpgroupMxInfo
        If dRow Is Nothing Then
            Return Nothing
        End If
        Dim dColumn As DataColumn
        Dim p As System.Reflection.PropertyInfo
        Dim haveVal As Boolean = False
        ' Columns with no lowercase-named property are skipped. The value is read with the
        ' InfoBase fieldName rather than the column name, so the two must match or the row indexer
        ' throws. Value and oldvalue get the same value, so isChanged() is False afterwards.
        For Each dColumn In dRow.Table.Columns
            p = Me.GetType().GetProperty(LCase(dColumn.ColumnName))
            If p IsNot Nothing Then
                Dim ix As InfoBase
                ix = CType(p.GetValue(Me, Nothing), InfoBase)
                ix.value = dRow(ix.fieldName)
                ix.oldvalue = dRow(ix.fieldName)
                ix.isChanged = False
                ix.visible = True
                haveVal = True
            End If
        Next
        ' Returns this same instance, filled in, when at least one column matched, otherwise
        ' Nothing.
        If haveVal Then
            Return Me
        Else
            Return Nothing
        End If
    End Function
    Public Function Convert(ByVal Reader As ArrayList) As SpgroupMxInfo
        If Reader Is Nothing Then
            Return Nothing
        End If
        Dim p As System.Reflection.PropertyInfo
        Dim haveVal As Boolean = False
        Dim i As Integer
        ' Items are read late-bound through name and value. haveVal is set for every item, so any
        ' non-empty list returns Me even when no name matched, unlike the DataRow version.
        For i = 0 To Reader.Count - 1
            haveVal = True
            p = Me.GetType().GetProperty(LCase(Reader(i).name))
            If p IsNot Nothing Then
                Dim ix As InfoBase
                ix = CType(p.GetValue(Me, Nothing), InfoBase)
                ix.value = Reader(i).value
                ix.oldvalue = Reader(i).value
                ix.isChanged = False
                ix.visible = True
            End If
        Next
        If haveVal Then
            Return Me
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Works the other way, writing from the given info object rather than from Me into each
    ''' matching column of the row, with the value SharedTools.ReturnValue gives for that InfoBase.
    ''' </summary>
    Public Sub Convert(ByVal _SpgroupMxInfo As SpgroupMxInfo, ByRef dRow As DataRow)
        If dRow Is Nothing Then
            Exit Sub
        End If
        Dim dColumn As DataColumn
        Dim p As System.Reflection.PropertyInfo
        Dim haveVal As Boolean = False
        For Each dColumn In dRow.Table.Columns
            p = _SpgroupMxInfo.GetType().GetProperty(LCase(dColumn.ColumnName))
            If p IsNot Nothing Then
                Dim ix As InfoBase
                ix = CType(p.GetValue(_SpgroupMxInfo, Nothing), InfoBase)
                dRow(ix.fieldName) = SharedTools.ReturnValue(ix)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Unknown names and non-InfoBase properties are ignored silently; only value is set and
    ''' oldvalue is kept, so isChanged() will see the edit.
    ''' </summary>
    Public Sub SetValue(ByVal sName As String, ByVal value As Object)
        Dim p As System.Reflection.PropertyInfo
        p = Me.GetType().GetProperty(sName, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Public + Reflection.BindingFlags.Instance)
        If p Is Nothing Then
            Exit Sub
        End If
        Dim dd As Object
        dd = p.GetValue(Me, Nothing)
        If dd.GetType Is GetType(InfoBase) Then
            dd.value = value
        End If
    End Sub
    ''' <summary>
    ''' Makes current values the baseline: after this, isChanged() is False until some value differs
    ''' from its oldvalue.
    ''' </summary>
    Public Sub AcceptChanges()
        Dim p As System.Reflection.PropertyInfo
        Dim dd As Object
        Dim ix As InfoBase
        For Each p In Me.GetType().GetProperties()
            dd = p.GetValue(Me, Nothing)
            If dd.GetType Is GetType(InfoBase) Then
                ix = CType(dd, InfoBase)
                ix.oldvalue = ix.value
                ix.isChanged = False
            End If
        Next
    End Sub

    Public Function GetOnlyidAnd() As String
        Return SharedTools.MakeOnlyidString(Me, GetOnlyId())
    End Function
    ''' <summary>
    ''' Looks only at the table, not at this object's values: True exactly when the table exists and
    ''' has at least one row, which suits the result of CheckString's query.
    ''' </summary>
    Public Function iFExistInTab(ByVal oTab As DataTable) As Boolean
        iFExistInTab = False
        If oTab Is Nothing Then Return iFExistInTab
        If oTab.Rows.Count <= 0 Then Return iFExistInTab
        Return True
    End Function
    Public Function CheckString() As String
        ' Query returning one 'Y' row when a record with this object's key already exists.
        Return "Select Top 1 'Y' from  " + TableName() + " Where " + GetOnlyidAnd()
    End Function
    ''' <summary>
    ''' Update statement keyed on the GetOnlyId fields with no fields excluded, for when CheckString
    ''' found the record; it also refreshes date and onlyid.
    ''' </summary>
    Public Function CheckHaveRun() As String
        Return UpdateString(GetOnlyId, "", True, True)
    End Function
    ''' <summary>
    ''' Insert counterpart for when CheckString found nothing.
    ''' </summary>
    Public Function CheckNoHaveRun() As String
        Return InsertString(GetOnlyId, "", True, True)
    End Function
    Public Sub CopyValuesToMe(ByVal oInfo As Object)
        If oInfo Is Nothing Then Exit Sub
        Dim ix As InfoBase
        Dim p As System.Reflection.PropertyInfo
        ' Accepts any object; each InfoBase is matched to this object's properties by its name,
        ' ignoring case, and only value is copied, so oldvalue here stays and the copy shows up as
        ' a change.
        For Each p In oInfo.GetType().GetProperties()
            ix = TryCast(p.GetValue(oInfo, Nothing), InfoBase)
            If Not (ix Is Nothing) Then
                SetValue(ix.name, ix.value)
            End If
        Next
    End Sub
    Public Function isChanged() As Boolean
        Dim p As System.Reflection.PropertyInfo
        Dim dd As Object
        For Each p In Me.GetType().GetProperties()
            dd = p.GetValue(Me, Nothing)
            If dd.GetType Is GetType(InfoBase) Then
                Dim ix As InfoBase
                ix = CType(dd, InfoBase)
                If Not (ix Is Nothing) Then
                    If Not (ix.value Is Nothing) Then
                        ' Compares value with oldvalue instead of reading the isChanged flag; two
                        ' Nothings count as equal. Equals is type-sensitive, so a Decimal 0
                        ' against an Integer 0 is reported as a change.
                        If Not ix.value.Equals(ix.oldvalue) Then Return True
                    Else
                        If Not (ix.oldvalue Is Nothing) Then
                            If Not ix.oldvalue.Equals(ix.value) Then Return True
                        End If
                    End If
                End If
            End If
        Next
        Return False
    End Function
    Public Function getPropertyList() As List(Of InfoBase)
        Dim p As System.Reflection.PropertyInfo
        Dim dd As Object
        ' The list holds the live InfoBase objects, so editing an entry edits this object.
        Dim ll As New List(Of InfoBase)
        For Each p In Me.GetType().GetProperties()
            dd = p.GetValue(Me, Nothing)
            If dd.GetType Is GetType(InfoBase) Then
                Dim ix As InfoBase
                ix = CType(dd, InfoBase)
                ll.Add(ix)
            End If
        Next
        Return ll
    End Function
#End Region
    ''' <summary>
    ''' Comma-separated key property names used by SetOnlyId, GetOnlyidAnd, CheckHaveRun and
    ''' CheckNoHaveRun; changing it here changes all of them together.
    ''' </summary>
    Public Function GetOnlyId() As String
        '此处缺省用id属性内容也可以改为Key属性或其他属性等属性组合的内容
        Return "id"
    End Function

End Class
