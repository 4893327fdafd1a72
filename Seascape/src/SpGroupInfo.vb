Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
''' <summary>
''' Holds one SpGroup record as a set of InfoBase objects, one per column, and builds SQL text for
''' it. It also copies values to and from DataRows, lists and other objects, checks them, and tracks
''' changes. Most members find the columns at run time by reflecting over the public properties. So
''' a new column needs both a field and a property here, and its value must not be Nothing when
''' these loops reach it.
''' </summary>
<Serializable()> Public Class SpGroupInfo
    ''' <summary>
    ''' Each of these fields gets its own InfoBase in both constructors, and no field here is ever
    ''' left as Nothing. The reflection loops below read every public property's value and call
    ''' GetType on it, so a property left as Nothing would throw there.
    ''' </summary>
    Private _id As InfoBase
    Private _mc As InfoBase
    Private _bz As InfoBase
    Private _rowIndex As InfoBase
    Private _other1 As InfoBase
    Private _other2 As InfoBase
    Private _otherje1 As InfoBase
    Private _otherje2 As InfoBase
    Private _chgdate As InfoBase
    Private _chgtime As InfoBase
    Private _chgmode As InfoBase
    Private _onlyid As InfoBase
    ' DECLARE ONE MORE VARIABLE 
    Private _me_Mode As SharedTools.e_me_Mode


    '如你想传递参数,可以自己加一些变量吧
    Public Tag_o As Object
#Region " AN EVENT PERFORMS AFTER A FIELD IS CHANGED OR BEFORE IT IS CHANGED"

    '########推荐增加Event 控制 ############
    '"ME_MODE" 固定的,你如何使用你自己随便
    ' DECLARE ONE MORE FIELD  . DONOT MODIFY 
    Public Property me_Mode As SharedTools.e_me_Mode
        Get
            ' me_Mode is the only public property whose value is not an InfoBase. The reflection
            ' helpers treat it as an ordinary value: getValue returns the enum itself, and
            ' SetValue, checkIsOk and isChanged skip it.
            Return _me_Mode
        End Get
        Set(ByVal Value As SharedTools.e_me_Mode)
            ' The changing event carries the old mode and the changed event carries the new one.
            ' Handlers can therefore see both sides of a switch between the two raises.
            VChanging("ME_MODE", _me_Mode)
            _me_Mode = Value
            VChanged("ME_MODE", _me_Mode)
        End Set
    End Property

    ''' <summary>
    ''' Both events are marked NonSerialized, so their subscribers are not written out by clone, and
    ''' the copy starts with no listeners on its own events.
    ''' </summary>
    <NonSerialized()> Public Event ValueChanging(ByVal FieldName As String, ByVal value As Object)
    <NonSerialized()> Public Event ValueChanged(ByVal FieldName As String, ByVal value As Object)
    ''' <summary>
    ''' Forwards each column's InfoBase change events through this object's own two events, so a
    ''' form can subscribe once instead of once per column. It must run after every field is
    ''' assigned, because it reads the property values; it only wires the InfoBase objects present
    ''' at that moment, and one assigned later through a property setter is not forwarded.
    ''' </summary>
    Private Sub AddEvent()
        Dim aInfoBase As InfoBase = Nothing
        For Each aProperty As System.Reflection.PropertyInfo In Me.GetType.GetProperties
            ' TryCast returns Nothing for me_Mode, because an enum is not an InfoBase, so that
            ' property is skipped without an exception.
            aInfoBase = TryCast(aProperty.GetValue(Me, Nothing), InfoBase)
            If aInfoBase IsNot Nothing Then
                AddHandler aInfoBase.ValueChanging, New InfoBase.ValueChangingEventHandler(AddressOf VChanging)
                AddHandler aInfoBase.ValueChanged, New InfoBase.ValueChangedEventHandler(AddressOf VChanged)
            End If
        Next
    End Sub
    ''' <summary>
    ''' VChanging and VChanged have the same signature as the InfoBase event delegates, so they can
    ''' serve both as handlers for the columns and for the me_Mode setter.
    ''' </summary>
    Private Sub VChanging(ByVal FieldName As String, ByVal value As Object)
        RaiseEvent ValueChanging(FieldName, value)
    End Sub
    Private Sub VChanged(ByVal FieldName As String, ByVal value As Object)
        RaiseEvent ValueChanged(FieldName, value)
    End Sub
#End Region ' AN EVENT PERFORMS AFTER A FIELD IS CHANGED OR BEFORE IT IS CHANGED
    Public Property id() As InfoBase
        Get
            Return _id
        End Get
        Set(ByVal Value As InfoBase)
            _id = Value
        End Set
    End Property
    Public Property mc() As InfoBase
        Get
            Return _mc
        End Get
        Set(ByVal Value As InfoBase)
            _mc = Value
        End Set
    End Property
    Public Property bz() As InfoBase
        Get
            Return _bz
        End Get
        Set(ByVal Value As InfoBase)
            _bz = Value
        End Set
    End Property
    Public Property rowindex() As InfoBase
        Get
            Return _rowIndex
        End Get
        Set(ByVal Value As InfoBase)
            _rowIndex = Value
        End Set
    End Property
    Public Property other1() As InfoBase
        Get
            Return _other1
        End Get
        Set(ByVal Value As InfoBase)
            _other1 = Value
        End Set
    End Property
    Public Property other2() As InfoBase
        Get
            Return _other2
        End Get
        Set(ByVal Value As InfoBase)
            _other2 = Value
        End Set
    End Property
    Public Property otherje1() As InfoBase
        Get
            Return _otherje1
        End Get
        Set(ByVal Value As InfoBase)
            _otherje1 = Value
        End Set
    End Property
    Public Property otherje2() As InfoBase
        Get
            Return _otherje2
        End Get
        Set(ByVal Value As InfoBase)
            _otherje2 = Value
        End Set
    End Property
    Public Property chgdate() As InfoBase
        Get
            Return _chgdate
        End Get
        Set(ByVal Value As InfoBase)
            _chgdate = Value
        End Set
    End Property
    Public Property chgtime() As InfoBase
        Get
            Return _chgtime
        End Get
        Set(ByVal Value As InfoBase)
            _chgtime = Value
        End Set
    End Property
    Public Property chgmode() As InfoBase
        Get
            Return _chgmode
        End Get
        Set(ByVal Value As InfoBase)
            _chgmode = Value
        End Set
    End Property
    Public Property onlyid() As InfoBase
        Get
            Return _onlyid
        End Get
        Set(ByVal Value As InfoBase)
            _onlyid = Value
        End Set
    End Property


#Region "The codes under this line are generated automatically,Do not change"
#Region "This part is fit for some condition when only one table exist"

    '上述内容dAutoChgDate = True,dAutoOnlyid=True 可以加快速度
    Public Sub SetDateTime() '如果不需要自动化Date 可 SetDateTime
        ' Writes the date and time in the same text layout as the constructor defaults
        ' "2000-01-01" and "00:00:00". For example, 5 minutes past 2 PM gives chgtime "14:05:00".
        _chgdate.value = Format(Date.Now(), "yyyy-MM-dd")
        _chgtime.value = Format(Now(), "HH:mm:ss")

        '是否设置成"已修改"状态 把下列注解掉
        _chgdate.isChanged = False
        ' Clearing the flags keeps these automatic stamps from counting as user edits. The
        ' isChanged function below compares value with oldvalue and does not read these flags, so
        ' after a stamp it still reports a change.
        _chgtime.isChanged = False

    End Sub
    ''' <summary>
    ''' Builds the onlyid value by joining, with no separator, the values of the key columns named
    ''' by GetOnlyId, in the order they are listed there. With bz "A" and id "17", the list "bz,id"
    ''' gives onlyid "A17".
    ''' </summary>
    Public Sub SetOnlyId()
        Dim sOnlyid As String() = GetOnlyId().Split(",")
        ' Starts from an empty string so that repeated calls rebuild the value instead of
        ' appending to the previous result.
        _onlyid.value = ""
        For Each sOnly As String In sOnlyid
            ' The name goes through getValue, so it is matched without regard to case. Each key
            ' column must hold a value, because ToString is called on the result.
            _onlyid.value += getValue(sOnly).ToString
        Next
    End Sub

#End Region ' This part is fit for some condition when only one table exist

#Region "This part is fit for all conditions"
    ''' <summary>
    ''' Creates one InfoBase per column with its default value, then sets the mode. AddEvent comes
    ''' last because it needs every field to be set.
    ''' </summary>
    Public Sub New()
        '#####################################
        _id = New InfoBase("id", "id", "", "id", 50, 0)
        _mc = New InfoBase("mc", "mc", "", "mc", 100, 0)
        _bz = New InfoBase("bz", "bz", "", "bz", 10, 0)
        _rowIndex = New InfoBase("rowindex", "rowindex", "", "rowIndex", 10, 0)
        _other1 = New InfoBase("other1", "other1", "", "other1", 30, 0)
        _other2 = New InfoBase("other2", "other2", "", "other2", 30, 0)
        ' The two otherje columns start as a Decimal 0, while the other columns start as strings.
        _otherje1 = New InfoBase("otherje1", "otherje1", 0D, "otherje1", 14, 4)
        _otherje2 = New InfoBase("otherje2", "otherje2", 0D, "otherje2", 14, 4)
        _chgdate = New InfoBase("chgdate", "chgdate", "2000-01-01", "chgdate", 10, 0)
        _chgtime = New InfoBase("chgtime", "chgtime", "00:00:00", "chgtime", 8, 0)
        _chgmode = New InfoBase("chgmode", "chgmode", "N", "chgmode", 1, 0)
        _onlyid = New InfoBase("onlyid", "onlyid", "", "onlyid", 100, 0)
        _me_Mode = SharedTools.e_me_Mode.newMode
        '######################################

        AddEvent() '增加事件，用来跟踪 变化
    End Sub
    ''' <summary>
    ''' Same setup as the parameterless constructor, and it can also stamp the current date and
    ''' time. SetDateTime runs before AddEvent, so the stamp raises no forwarded events.
    ''' </summary>
    Public Sub New(ByVal dDate As Boolean)
        '#####################################
        _id = New InfoBase("id", "id", "", "id", 50, 0)
        _mc = New InfoBase("mc", "mc", "", "mc", 100, 0)
        _bz = New InfoBase("bz", "bz", "", "bz", 10, 0)
        _rowIndex = New InfoBase("rowindex", "rowindex", "", "rowIndex", 10, 0)
        _other1 = New InfoBase("other1", "other1", "", "other1", 30, 0)
        _other2 = New InfoBase("other2", "other2", "", "other2", 30, 0)
        _otherje1 = New InfoBase("otherje1", "otherje1", 0D, "otherje1", 14, 4)
        _otherje2 = New InfoBase("otherje2", "otherje2", 0D, "otherje2", 14, 4)
        _chgdate = New InfoBase("chgdate", "chgdate", "2000-01-01", "chgdate", 10, 0)
        _chgtime = New InfoBase("chgtime", "chgtime", "00:00:00", "chgtime", 8, 0)
        _chgmode = New InfoBase("chgmode", "chgmode", "N", "chgmode", 1, 0)
        _onlyid = New InfoBase("onlyid", "onlyid", "", "onlyid", 100, 0)
        _me_Mode = SharedTools.e_me_Mode.newMode
        '######################################
        '通常需要设置某些默认值
        If dDate Then
            SetDateTime()
        End If

        AddEvent() '增加事件，用来跟踪 变化
    End Sub

#Region " class 名称 tablename 大写字母开头"

    ''' <summary>
    ''' The result includes the spaces around the name, so callers such as CheckString can join it
    ''' straight into SQL text without adding their own.
    ''' </summary>
    Function TableName() As String
        ' 小心 前后加一个空格
        Return " SpGroup "
    End Function
#End Region ' class 名称 tablename 大写字母开头
    ''' <summary>
    ''' Makes a deep copy by writing this object to a memory stream and reading it back with
    ''' BinaryFormatter. Every object it reaches must be serializable, including whatever Tag_o
    ''' holds, or Serialize throws. The constructors do not run for the copy, so AddEvent is not
    ''' called on it.
    ''' </summary>
    Function clone() As SpGroupInfo
        Dim ms As New MemoryStream
        Dim bf As New BinaryFormatter(Nothing, New System.Runtime.Serialization.StreamingContext(Runtime.Serialization.StreamingContextStates.Clone))
        bf.Serialize(ms, Me)
        ' The stream has to be rewound to the start before it is read back, because Serialize
        ' leaves its position at the end.
        ms.Seek(0, SeekOrigin.Begin)
        clone = bf.Deserialize(ms)
        ms.Close()
    End Function

#Region "EnumValue,Function Return Value"
    ''' <summary>
    ''' Picks which attribute of a column's InfoBase getValueS returns. Each of the wrapper
    ''' functions below passes one fixed member.
    ''' </summary>
    Enum ValueOne
        Value
        OldValue
        ValueType
        IsChanged
        FieldName
        Visible
        Descriptor
    End Enum

    ''' <summary>
    ''' 根据名称获取值
    ''' </summary>
    ''' <param name="sName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getValue(ByVal sName As String) As Object
        ' For example, getValue("ID") finds the id property because the lookup ignores case, and
        ' it returns _id.value.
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
    ''' Finds a public instance property by name, ignoring case, and returns the requested attribute
    ''' of its InfoBase. An unknown name returns Nothing. A property whose value is not exactly an
    ''' InfoBase, such as me_Mode, returns its raw value whatever GetValueOne asks for.
    ''' </summary>
    Public Function getValueS(ByVal sName As String, ByVal GetValueOne As ValueOne) As Object
        Dim aInfoBase As InfoBase
        Dim aProperty As System.Reflection.PropertyInfo = Me.GetType.GetProperty(sName, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)
        If aProperty Is Nothing Then Return Nothing
        Dim obj As Object = aProperty.GetValue(Me, Nothing)
        ' The type test is an exact match, so a value of a type derived from InfoBase would also
        ' be returned as a raw value.
        If obj.GetType IsNot GetType(InfoBase) Then Return obj
        aInfoBase = aProperty.GetValue(Me, Nothing)
        Select Case GetValueOne
            Case ValueOne.Value
                Return aInfoBase.value
            Case ValueOne.OldValue
                Return aInfoBase.oldvalue
            Case ValueOne.ValueType
                Return aInfoBase.valueType
            Case ValueOne.Descriptor
                Return aInfoBase.Descriptor
            Case ValueOne.FieldName
                Return aInfoBase.fieldName
            Case ValueOne.Visible
                Return aInfoBase.visible
            Case ValueOne.IsChanged
                Return aInfoBase.isChanged
        End Select
        Return Nothing
    End Function
    ''' <summary>
    ''' 根据名称获取 InfoBase Class 
    ''' </summary>
    ''' <param name="sName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getInfoBase(ByVal sName As String) As InfoBase
        ' Unlike getValueS, this returns Nothing both for an unknown name and for a property that
        ' is not an InfoBase, so getInfoBase("me_Mode") gives Nothing.
        Dim aInfoBase As InfoBase
        Dim aProperty As System.Reflection.PropertyInfo = Me.GetType.GetProperty(sName, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)
        If aProperty Is Nothing Then Return Nothing
        Dim obj As Object = aProperty.GetValue(Me, Nothing)
        If obj.GetType IsNot GetType(InfoBase) Then Return Nothing
        aInfoBase = aProperty.GetValue(Me, Nothing)
        Return aInfoBase
    End Function

    ''' <summary>
    ''' 检查所有的值，成功返回 Nothing，失败返回出错的 InfoBase
    ''' </summary>
    ''' <param name="disShowMessageBox">disShowMessageBox=True,消息自动弹出，false则不</param>
    ''' <param name="disFocus">disFocus=True 自动聚焦</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function checkIsOk(Optional ByVal disShowMessageBox As Boolean = True, Optional ByVal disFocus As Boolean = True) As InfoBase
        Dim aInfoBase As InfoBase
        Dim aCheck As InfoBase
        ' Checks each column in the order GetProperties lists them and stops at the first InfoBase
        ' whose own check returns a result. Any message or focus that follows depends on that
        ' InfoBase's checkIsOk and on the two flags passed through.
        For Each aProperty As System.Reflection.PropertyInfo In Me.GetType.GetProperties
            Dim obj As Object = aProperty.GetValue(Me, Nothing)
            If obj.GetType Is GetType(InfoBase) Then
                aInfoBase = obj
                aCheck = aInfoBase.checkIsOk(disShowMessageBox, disFocus)
                If aCheck IsNot Nothing Then Return aCheck
            End If
        Next
        Return Nothing
    End Function

#End Region 'EnumValue,Function Return Value

    ''' <summary>
    ''' Stamps the date and time and rebuilds onlyid, in that order, before SharedTools.MakeDbInsert
    ''' reads this object. Pass False for either flag to keep the current value. This overload
    ''' passes Nothing where the other one passes sOnlyId.
    ''' </summary>
    Public Function InsertString(ByVal sOnlyidList As String, ByVal sNoInsert As String, Optional ByVal dAutoOnlyid As Boolean = True, Optional ByVal dAutoChgDate As Boolean = True) As String
        If dAutoChgDate Then SetDateTime() '自动设置时间
        If dAutoOnlyid Then SetOnlyId() ' 自动onlyid
        Return SharedTools.MakeDbInsert(Me, Nothing, sOnlyidList, sNoInsert)
    End Function
    ''' <summary>
    ''' Same as the overload above, but it also passes sOnlyId on to MakeDbInsert.
    ''' </summary>
    Public Function InsertString(ByVal sOnlyId As String, ByVal sOnlyidList As String, ByVal sNoInsert As String, Optional ByVal dAutoOnlyid As Boolean = True, Optional ByVal dAutoChgDate As Boolean = True) As String

        If dAutoChgDate Then SetDateTime() '自动设置时间
        If dAutoOnlyid Then SetOnlyId() ' 自动onlyid
        Return SharedTools.MakeDbInsert(Me, sOnlyId, sOnlyidList, sNoInsert)
    End Function
    ''' <summary>
    ''' Stamps and rebuilds onlyid like InsertString, then lets SharedTools.MakeDbUpdate build the
    ''' statement from the update text and the where text supplied by the caller.
    ''' </summary>
    Public Function UpdateString(ByVal sUpdateString As String, ByVal sWhereFieldList As String, ByVal sNoUpDate As String, ByVal sWhere As String, Optional ByVal dAutoOnlyid As Boolean = True, Optional ByVal dAutoChgDate As Boolean = True) As String

        If dAutoChgDate Then SetDateTime() '自动设置时间
        If dAutoOnlyid Then SetOnlyId() ' 自动onlyid
        Return SharedTools.MakeDbUpdate(Me, sUpdateString, sWhereFieldList, sNoUpDate, sWhere)
    End Function
    ''' <summary>
    ''' This overload passes Nothing for both the update text and the where text, so MakeDbUpdate
    ''' works from sWhereFieldList and this object's values.
    ''' </summary>
    Public Function UpdateString(ByVal sWhereFieldList As String, ByVal sNoUpDate As String, Optional ByVal dAutoOnlyid As Boolean = True, Optional ByVal dAutoChgDate As Boolean = True) As String

        If dAutoChgDate Then SetDateTime() '自动设置时间
        If dAutoOnlyid Then SetOnlyId() ' 自动onlyid
        Return SharedTools.MakeDbUpdate(Me, Nothing, sWhereFieldList, sNoUpDate, Nothing)
    End Function
    Public Function DeleteString(ByVal sWhere) As String
        Dim sWhereText As String
        ' The WHERE keyword is added only when the text is not empty and does not already contain
        ' "WHERE" anywhere, in any case. So "id='1'" gives "Delete from SpGroup  Where id='1'",
        ' while an empty string gives a delete with no condition.
        If Not UCase(sWhere).Contains("WHERE") And sWhere <> "" Then
            sWhereText = " Where " + sWhere
        Else
            sWhereText = sWhere
        End If
        Return "Delete from SpGroup " & sWhereText
    End Function
    ''' <summary>
    ''' This overload passes the where text as given. The three-argument overload instead passes
    ''' field and value lists to be turned into a condition.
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
    ''' <summary>
    ''' A Nothing sWhere means the condition is built by SharedTools.GetSelectWhere from the field
    ''' and value lists. Otherwise the text gets the same WHERE prefix rule as DeleteString. For
    ''' example, GetOneString("*", "id='5'") gives "Select Top 1 * from SpGroup  Where id='5'".
    ''' </summary>
    Private Function GetOne(ByVal sSelect As String, ByVal sWhere As String, ByVal sFieldList As String, ByVal sValueList As String) As String
        Dim sText As String
        Dim sWhereText As String = ""
        Try
            If sWhere Is Nothing Then '从对象中转换
                sWhereText = SharedTools.GetSelectWhere(sFieldList, sValueList)
            Else ' sWhere有值
                If UCase(sWhere).Contains("WHERE") = False And sWhere <> "" Then
                    sWhereText = " Where " + sWhere
                Else
                    sWhereText = sWhere
                End If
            End If
            sText = "Select Top 1 " & sSelect & " from SpGroup " & sWhereText
            Return sText
        Catch ex As Exception
            ' Any failure is rethrown as an ApplicationException with the same message, and the
            ' original exception is kept as the inner exception.
            Throw New ApplicationException(ex.Message, ex)
        Finally
        End Try
    End Function
    ''' <summary>
    ''' Same as GetOne, but without Top 1, so the query returns every row that matches.
    ''' </summary>
    Private Function GetMore(ByVal sSelect As String, ByVal sWhere As String, ByVal sFieldList As String, ByVal sValueList As String) As String
        Dim sText As String
        Dim sWhereText As String = ""
        Try
            If sWhere Is Nothing Then '从对象中转换
                sWhereText = SharedTools.GetSelectWhere(sFieldList, sValueList)
            Else ' sWhere有值
                If UCase(sWhere).Contains("WHERE") = False And sWhere <> "" Then
                    sWhereText = " Where " + sWhere
                Else
                    sWhereText = sWhere
                End If
            End If
            sText = "Select  " & sSelect & " from SpGroup " & sWhereText
            Return sText
        Catch ex As Exception
            Throw New ApplicationException(ex.Message, ex)
        Finally
        End Try
    End Function
    ''' <summary>
    ''' convert DataRow to an object 
    ''' </summary>
    ''' <param name="dRow"></param>
    ''' <returns>return Nothing on faile</returns>
    ''' <remarks></remarks>
    Public Function Convert(ByVal dRow As DataRow) As SpGroupInfo
        ' Fills this instance, not a new one, from the row's columns. It returns Me if at least
        ' one column matched a property, and Nothing otherwise.
        If dRow Is Nothing Then Return Nothing
        Dim dFind As Boolean = False
        For Each aCol As DataColumn In dRow.Table.Columns
            ' The column name is lower-cased and then matched with the case-sensitive default
            ' lookup, which suits the all-lowercase property names here. A column "RowIndex" finds
            ' rowindex, but "me_Mode" never finds me_Mode.
            Dim aproperty As System.Reflection.PropertyInfo = Me.GetType.GetProperty(LCase(aCol.ColumnName))
            If aproperty IsNot Nothing Then
                Dim aInfoBase As InfoBase = aproperty.GetValue(Me, Nothing)
                ' The value is read through the InfoBase's fieldName rather than the matched
                ' column name, so that field name must also exist in the table.
                aInfoBase.value = dRow.Item(aInfoBase.fieldName)
                ' Value and oldvalue are set to the same value, and isChanged is cleared, so a
                ' freshly loaded record counts as unchanged.
                aInfoBase.oldvalue = dRow.Item(aInfoBase.fieldName)
                aInfoBase.isChanged = False
                aInfoBase.visible = True
                dFind = True
            End If
        Next
        If dFind Then Return Me
        Return Nothing
    End Function


    ''' <summary>
    ''' 将Reader 转换为Object
    ''' </summary>
    ''' <param name="Reader"></param>
    ''' <returns>return Nothing on failed</returns>
    ''' <remarks></remarks>
    Public Function Convert(ByVal Reader As ArrayList) As SpGroupInfo
        ' Each element is accessed late-bound through name and value members and matched to a
        ' property the same way as the DataRow overload. The return value follows the same rule:
        ' Me if anything matched, otherwise Nothing.
        If Reader Is Nothing Then Return Nothing
        Dim dFind As Boolean = False
        For i As Integer = 0 To Reader.Count - 1
            Dim aproperty As System.Reflection.PropertyInfo = Me.GetType.GetProperty(LCase(Reader(i).name))
            If aproperty IsNot Nothing Then
                dFind = True
                Dim aInfoBase As InfoBase = aproperty.GetValue(Me, Nothing)
                aInfoBase.value = Reader(i).value
                aInfoBase.oldvalue = Reader(i).value
                aInfoBase.isChanged = False
                aInfoBase.visible = True
            End If
        Next
        If dFind Then Return Me
        Return Nothing
    End Function

    ''' <summary>
    ''' 将当前的对象数据传给另一个类 Convert Object Value to A Dataset,Just Value .
    ''' </summary>
    ''' <param name="_SpGroupInfo"></param>
    ''' <param name="dRow"></param>
    ''' <remarks></remarks>
    Public Sub Convert(ByVal _SpGroupInfo As SpGroupInfo, ByRef dRow As DataRow)
        ' Writes the values of the given instance into the row, not the values of Me. Only columns
        ' that match a property by lower-cased name are written, and the value comes from
        ' SharedTools.ReturnValue.
        If dRow Is Nothing Then Exit Sub
        Dim dFind As Boolean = False
        For Each aCol As DataColumn In dRow.Table.Columns
            Dim aproperty As System.Reflection.PropertyInfo = _SpGroupInfo.GetType.GetProperty(LCase(aCol.ColumnName))
            If aproperty IsNot Nothing Then
                Dim aInfoBase As InfoBase = aproperty.GetValue(_SpGroupInfo, Nothing)
                dRow(aInfoBase.fieldName) = SharedTools.ReturnValue(aInfoBase)
            End If
        Next
    End Sub


    ''' <summary>
    ''' set value by Property name 
    ''' </summary>
    ''' <param name="sName"></param>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetValue(ByVal sName As String, ByVal value As Object)
        ' Lookup ignores case. An unknown name, or a property that is not an InfoBase such as
        ' me_Mode, is ignored without an error. Only value is set, so oldvalue keeps its earlier
        ' content.
        Dim aproperty As System.Reflection.PropertyInfo = Me.GetType.GetProperty(sName, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)
        If aproperty Is Nothing Then Exit Sub
        Dim obj As Object = aproperty.GetValue(Me, Nothing)
        If obj.GetType Is GetType(InfoBase) Then
            obj.value = value
        End If
    End Sub

    ''' <summary>
    ''' Makes the current values the new baseline: after it runs, isChanged() returns False until a
    ''' value is changed again.
    ''' </summary>
    Public Sub AcceptChanges()
        Dim aInfoBase As InfoBase
        For Each aProperty As System.Reflection.PropertyInfo In Me.GetType.GetProperties
            Dim obj As Object = aProperty.GetValue(Me, Nothing)
            If obj.GetType Is GetType(InfoBase) Then
                aInfoBase = obj
                aInfoBase.oldvalue = aInfoBase.value
                aInfoBase.isChanged = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Return OnlyidString like "aaa='4' and bbb='6666' and etc"
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetOnlyidAnd() As String
        ' The condition is built by SharedTools.MakeOnlyidString from the same key list that
        ' SetOnlyId uses.
        Return SharedTools.MakeOnlyidString(Me, GetOnlyId())
    End Function

    ''' <summary>
    ''' This only reports whether the table has at least one row, and does not look at this
    ''' instance's values. A Nothing table or an empty table gives False.
    ''' </summary>
    Public Function iFExistInTab(ByVal oTab As DataTable) As Boolean
        iFExistInTab = False
        If oTab Is Nothing Then Return iFExistInTab
        If oTab.Rows.Count <= 0 Then Return iFExistInTab
        Return True
    End Function
    ''' <summary>
    ''' 检查记录是否在数据库存在
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CheckString() As String
        ' Produces, for example, "Select Top 1 'Y' from   SpGroup  Where " followed by the key
        ' condition, so any returned row means the record exists.
        Return "Select Top 1 'Y' from  " & TableName() & " Where " & GetOnlyidAnd()
    End Function
    ''' <summary>
    ''' 先check后update
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CheckHaveRun() As String
        ' Uses the key list "bz,id" as the where-field list for the update, with nothing excluded.
        ' It also stamps the date and time and rebuilds onlyid.
        Return UpdateString(GetOnlyId, "", True, True)
    End Function
    ''' <summary>
    ''' 先Check 后 Insert
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CheckNoHaveRun() As String
        ' Calls the two-string InsertString overload, with "bz,id" as the onlyid list and nothing
        ' excluded.
        Return InsertString(GetOnlyId, "", True, True)
    End Function

    ''' <summary>
    ''' 将其它Class 的值传过来。Just Value
    ''' </summary>
    ''' <param name="oInfo"></param>
    ''' <remarks></remarks>
    Public Sub CopyValuesToMe(ByVal oInfo As Object)
        ' Reads any object's InfoBase-valued properties and copies each value into the property
        ' here whose name matches the InfoBase's name, ignoring case. Names with no match are
        ' skipped by SetValue, and oldvalue and isChanged here are left as they were.
        If oInfo Is Nothing Then Exit Sub
        Dim aInfoBase As InfoBase
        For Each aProperty As System.Reflection.PropertyInfo In oInfo.GetType.GetProperties
            aInfoBase = TryCast(aProperty.GetValue(oInfo, Nothing), InfoBase)
            If aInfoBase IsNot Nothing Then SetValue(aInfoBase.name, aInfoBase.value)
        Next
    End Sub

    ''' <summary>
    ''' 检查有没有数据被修改 true means changed,false meams unchanged
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function isChanged() As Boolean
        ' Compares value with oldvalue for each column and returns True at the first difference.
        ' It does not read the isChanged flags. Equals takes the type into account, so a Decimal 0
        ' against an Integer 0, or "" against Nothing, both count as changed.
        Dim aInfoBase As InfoBase
        For Each aProperty As System.Reflection.PropertyInfo In Me.GetType.GetProperties
            Dim obj As Object = aProperty.GetValue(Me, Nothing)
            If obj.GetType Is GetType(InfoBase) Then
                aInfoBase = obj
                If aInfoBase IsNot Nothing Then
                    If aInfoBase.value IsNot Nothing Then
                        If aInfoBase.value.Equals(aInfoBase.oldvalue) = False Then Return True
                    ElseIf aInfoBase.oldvalue IsNot Nothing Then
                        If aInfoBase.oldvalue.Equals(aInfoBase.value) = False Then Return True
                    End If
                End If
            End If
        Next
        Return False
    End Function


    ''' <summary>
    ''' 生成一个 InfoBase List 所有的属性都加到了一个List
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getPropertyList() As List(Of InfoBase)
        ' The list holds the same InfoBase objects that this instance uses, so changes made
        ' through the list also change this record.
        Dim aInfoBase As InfoBase
        Dim _list As New List(Of InfoBase)
        For Each aProperty As System.Reflection.PropertyInfo In Me.GetType.GetProperties
            Dim obj As Object = aProperty.GetValue(Me, Nothing)
            If obj.GetType Is GetType(InfoBase) Then
                aInfoBase = obj
                _list.Add(aInfoBase)
            End If
        Next
        Return _list
    End Function
#End Region 'This part is fit for all conditions

    ''' <summary>
    ''' Return OnlyidString 如 "aaa,bbb"
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetOnlyId() As String
        ' Key columns separated by commas. Their order sets the order in which SetOnlyId joins
        ' their values, and the same list feeds GetOnlyidAnd, CheckHaveRun and CheckNoHaveRun.
        Return "bz,id"
    End Function
#End Region 'The codes under this line are generated automatically,Do not change
End Class
