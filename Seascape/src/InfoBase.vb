''' <summary>
''' Wraps one form field's value with its display name, database field name, old value and
''' validation rules, and reports edits to data binding. Every read and write of value and oldvalue
''' passes through ReturnValue, so text-mode ("V") fields never yield Nothing or DBNull. isChanged
''' compares the current value with oldvalue. checkIsOk validates the value and can focus the bound
''' control, and toSqlString turns the value into a SQL literal. ItemRow and ItemRows hold a plain
''' name/value list with lookup by position or by name, ignoring case.
''' </summary>
<Serializable(), ComponentModel.DefaultProperty("value")>
Public Class InfoBase
    Implements ComponentModel.INotifyPropertyChanged
    ''' <summary>
    ''' Late-bound control that setToControl focuses and selects. It is NonSerialized, so
    ''' serializing the item leaves it out.
    ''' </summary>
    <NonSerialized()> Public _bindingControl As Object
    Private _isMustInput As Boolean = False
    Private _maxLength As Short = 0

    Private _dot As Short = 0
    Public Event ValueChanging(sFieldName As String, value As Object)
    Public Event ValueChanged(sFieldName As String, value As Object)
    Private _value As Object = Nothing
    Private _name As String = ""
    Private _oldValue As Object = Nothing
    Private _valueType As Type = Nothing
    ''' <summary>
    ''' "V" treats the value as text, and any other code treats it as numeric, in ReturnValue,
    ''' isChanged, toSqlString and checkIsOk.
    ''' </summary>
    Private _mustType As String = "V"
    Private _isChanged As Boolean = False
    Private _fieldName As String = ""
    Private _visible As Boolean = True
    Private _descriptor As String = ""
    ''' <summary>
    ''' Backing delegate for the custom PropertyChanged event. It is NonSerialized, so subscribed
    ''' handlers are not serialized with the item.
    ''' </summary>
    <NonSerialized()> Private _PropertyChanged As System.ComponentModel.PropertyChangedEventHandler
    Public Sub New()
    End Sub

    ''' <summary>
    ''' The value is stored as its string form, so valueType is String, while oldvalue keeps the
    ''' original object. mustType follows the original's type: passing 42 gives value "42", oldvalue
    ''' 42 and mode "N". The item starts hidden and unchanged.
    ''' </summary>
    Public Sub New(name As String, fieldname As String, value As Object, descriptor As String, Optional nLength As Short = 0, Optional nDot As Short = 0)
        Me._value = value.ToString()
        Me._name = name
        Me._fieldName = fieldname
        Me._oldValue = value
        Me._valueType = Me._value.GetType()
        Me._descriptor = descriptor
        Me._visible = False
        Me._isChanged = False
        Me._maxLength = nLength
        Me._dot = nDot
        If value.[GetType]() Is GetType(String) Then
            Me._mustType = "V"
        Else
            Me._mustType = "N"
        End If
    End Sub

    Public Property mustType() As String
        Get
            Return _mustType
        End Get
        Set(value As String)
            _mustType = Value
        End Set
    End Property
    Public Property isMustInput() As Boolean
        Get
            Return _isMustInput
        End Get
        Set(value As Boolean)
            _isMustInput = Value
        End Set
    End Property
    Public Property maxLength() As Short
        Get
            Return _maxLength
        End Get
        Set(value As Short)
            _maxLength = Value
        End Set

    End Property
    Public Property dot() As Short
        Get
            Return _dot
        End Get
        Set(value As Short)
            _dot = Value
        End Set
    End Property
    Public ReadOnly Property fieldName() As String
        Get
            Return _fieldName
        End Get
    End Property


    Public Property oldvalue() As Object

        Get
            Return ReturnValue(_oldValue)
        End Get
        Set(ByVal Value As Object)
            _oldValue = ReturnValue(Value)
        End Set
    End Property
    Public ReadOnly Property valueType() As Type
        Get
            Return _valueType
        End Get

    End Property
    Public Property name() As String
        Get
            _visible = True
            _isChanged = True
            Return _name
        End Get
        Set(ByVal Value As String)
            _name = Value
        End Set
    End Property
    Public Property Descriptor() As String
        Get
            Return _descriptor
        End Get
        Set(ByVal Value As String)
            _descriptor = Value
        End Set
    End Property


    Public Property isChanged() As Boolean


        Get
            ' The result is computed from the values, and the _isChanged field that the setter
            ' writes is not consulted. Numeric mode compares Val results, so "1.0" against "1"
            ' counts as unchanged and any non-numeric text counts as 0.
            Select Case UCase(_mustType)
                Case "V"
                    Return value.ToString() <> oldvalue.ToString()
                Case Else
                    Return Val(value.ToString()) <> Val(oldvalue.ToString())
            End Select

        End Get
        Set(ByVal Value As Boolean)
            _isChanged = Value
        End Set
    End Property
    Public Function isChangedCurrent() As Boolean

        Select Case UCase(_mustType)
            Case "V"
                Return Not (value.ToString().Equals(oldvalue.ToString()))
            Case Else
                Return Not (Val(value.ToString()).Equals(Val(oldvalue.ToString())))
        End Select

    End Function
    Public Property visible() As Boolean
        Get
            Return _visible
        End Get
        Set(ByVal Value As Boolean)
            _visible = Value
        End Set
    End Property
    Public Property value() As Object
        Get
            Return ReturnValue(_value)
        End Get
        Set(ByVal Value As Object)
            ' ValueChanging carries the previously stored value. ValueChanged carries the raw
            ' argument before ReturnValue normalizes it, so DBNull assigned in text mode is
            ' reported as DBNull while the item stores an empty string.
            RaiseEvent ValueChanging(fieldName, _value)
            _value = ReturnValue(Value)
            RaiseEvent ValueChanged(fieldName, Value)
            ' Lets bound controls refresh after each assignment.
            BindingChanged("value")
        End Set
    End Property

    ''' <summary>
    ''' Text mode wraps the value in quotes and doubles any embedded quotes, so O'Neil becomes
    ''' 'O''Neil'. Numeric mode returns 0 for missing or non-numeric input and otherwise reformats
    ''' through Val, so " 12.50" becomes 12.5.
    ''' </summary>
    Public Function toSqlString() As String
        Dim s As String = ReturnValue()
        Dim x As Double
        Select Case _mustType
            Case "V"
                If IsDBNull(s) Or s Is Nothing Then
                    Return "''"
                Else
                    Return IIf(IsDBNull(s), "''", "'" + s.Replace("'", "''") + "'")
                End If

            Case Else
                If s Is Nothing Then
                    Return "0"
                End If
                If IsDBNull(s) Then
                    Return "0"
                End If
                If IsNumeric(s) = False Then Return "0"

                x = Val(s)
                Return x.ToString()
        End Select
    End Function
    ''' <summary>
    ''' Text mode turns Nothing and DBNull into an empty string and anything else into its ToString.
    ''' Numeric mode maps only DBNull to 0 and passes other values through unchanged, Nothing
    ''' included.
    ''' </summary>
    Private Function ReturnValue(ByVal sValue As Object) As Object
        Dim s As Object = sValue
        Select Case _mustType
            Case "V"
                If (IsDBNull(sValue) Or sValue Is Nothing) Then
                    s = ""
                Else
                    s = IIf(IsDBNull(sValue), "", sValue.ToString())
                End If

            Case Else
                If (IsDBNull(sValue)) Then
                    s = 0
                End If
        End Select

        Return s
    End Function


    ''' <summary>
    ''' Returns Me at the first failed rule and Nothing when all rules pass, so a caller can check
    ''' items in turn and stop at the first non-Nothing result. Numeric fields are only checked for
    ''' being numeric. Text fields are checked for required input first, then for length.
    ''' </summary>
    Public Function checkIsOk(Optional disShowMessageBox As Boolean = True, Optional disFocus As Boolean = True) As InfoBase
        If Me._mustType <> "V" AndAlso Not IsNumeric(value) Then
            setToControl("[" + Me._name + "]不是有效的数字", disShowMessageBox, disFocus)
            Return Me
        End If
        If Me._mustType = "V" Then
            '判断是否必须输入的
            If Me._isMustInput Then
                If HzLen(value.ToString().Trim()) = 0 Then
                    setToControl("[" + Me._name + "]必须输入!!", disShowMessageBox, disFocus)
                    Return Me
                End If
            End If
            '判断输入的长度
            If Me._maxLength > 0 Then
                ' maxLength counts GB2312 bytes, not characters: with maxLength 4, three Chinese
                ' characters take 6 bytes and fail.
                If HzLen(value) > Me._maxLength Then
                    setToControl("[" + Me._name + "]输入太长,输入长度必须小于等于(" + Me._maxLength.ToString() + ")", disShowMessageBox, disFocus)
                    Return Me
                End If

            End If
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' In GB2312, ASCII characters take one byte and Chinese characters take two, so "ab" plus one
    ''' Chinese character gives 4.
    ''' </summary>
    Public Function HzLen(ByVal sText As String) As Integer
        Dim bText() As Byte

        bText = System.Text.Encoding.GetEncoding("GB2312").GetBytes(sText)
        Return bText.Length
    End Function
    Private Sub setToControl(sMessage As String, Optional disShowMessageBox As Boolean = True, Optional disFocus As Boolean = True)
        Dim sAssemblyType As String
        If disShowMessageBox Then
            MsgBox(sMessage, vbOKOnly, "[有效验证]")
        End If

        If disFocus Then
            If _bindingControl Is Nothing Then Return
            ' The control is late-bound, so Focus and SelectAll are resolved at run time.
            ' SelectAll is only tried when the control's type name contains TEXTBOX.
            sAssemblyType = UCase(_bindingControl.GetType().ToString)
            _bindingControl.Focus()
            If sAssemblyType.Contains("TEXTBOX") Then
                _bindingControl.SelectAll()
            End If
        End If

    End Sub
    Public Overrides Function ToString() As String
        Return value.ToString()
    End Function

    Private Function ReturnValue() As String
        Return ReturnValue(value)
    End Function
    Public Custom Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        AddHandler(ByVal value As System.ComponentModel.PropertyChangedEventHandler)
            ' Handlers are combined into the single backing delegate, and removing a handler that
            ' was never added leaves the delegate unchanged.
            _PropertyChanged = CType([Delegate].Combine(_PropertyChanged, value), System.ComponentModel.PropertyChangedEventHandler)
        End AddHandler
        RemoveHandler(ByVal value As System.ComponentModel.PropertyChangedEventHandler)
            _PropertyChanged = CType([Delegate].Remove(_PropertyChanged, value), System.ComponentModel.PropertyChangedEventHandler)
        End RemoveHandler
        RaiseEvent(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs)
            If _PropertyChanged IsNot Nothing Then _PropertyChanged.Invoke(sender, e)
        End RaiseEvent
    End Event

    Private Sub BindingChanged(pName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(pName))
    End Sub
End Class
<Serializable()> Public Class ItemRow
    Private _Value As Object
    Private _Name As String

    Public Sub New()

    End Sub

    Public Sub New(sName As String)
        Me._Value = Nothing
        Me._Name = sName
    End Sub
    Public Sub New(sName As String, Value As Object)
        Me._Value = Value
        Me._Name = sName
    End Sub

    Public Property Value() As Object
        Get
            Return _Value
        End Get
        Set(ByVal Value As Object)
            _Value = Value
        End Set
    End Property
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal Value As String)
            _Name = Value
        End Set
    End Property
End Class
<Serializable()> Public Class ItemRows
    Private _ItemRow As New ArrayList
    Public Property ItemRow() As ArrayList
        Get
            Return _ItemRow
        End Get
        Set(ByVal Value As ArrayList)
            _ItemRow = Value
        End Set
    End Property
    ''' <summary>
    ''' Default indexer by position. Each list entry is treated as an ItemRow, and an index outside
    ''' the ArrayList throws.
    ''' </summary>
    Default Public Property valueI(ByVal Index As Short) As Object
        Get
            Dim aItemRow As ItemRow
            aItemRow = _ItemRow(Index)
            Return aItemRow.Value
        End Get
        Set(ByVal Value As Object)
            Dim aItemRow As ItemRow
            aItemRow = _ItemRow(Index)
            aItemRow.Value = Value
        End Set
    End Property


    ''' <summary>
    ''' Matches names case-insensitively through UCase and uses the first match when names repeat. A
    ''' missing name reads as Nothing, and setting a missing name changes nothing because no row is
    ''' added.
    ''' </summary>
    Public Property value(ByVal sName As String) As Object
        Get
            For Each aItemRow As ItemRow In ItemRow
                If UCase(aItemRow.Name) = UCase(sName) Then
                    Return aItemRow.Value
                End If
            Next
            Return Nothing
        End Get
        Set(ByVal value As Object)
            For Each aItemRow As ItemRow In ItemRow
                If UCase(aItemRow.Name) = UCase(sName) Then
                    aItemRow.Value = value
                    Exit For
                End If
            Next
        End Set
    End Property
End Class
