Imports System.Reflection
Imports XsClass.common4

Public Class SharedTools
    Private Declare Unicode Function WritePrivateProfileStringW Lib "kernel32" Alias "WritePrivateProfileStringW" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Int32
    Private Declare Unicode Function GetPrivateProfileStringW Lib "kernel32" Alias "GetPrivateProfileStringW" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Int32, ByVal lpFileName As String) As Int32
    ''' <summary>
    ''' The ANSI profile-string imports are the ones WIni and RIni call. Their ByVal String
    ''' arguments let the API fill the caller's preallocated buffer.
    ''' </summary>
    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Int32, ByVal lpFileName As String) As Int32
    Private Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Int32

    ''' <summary>
    ''' Writes Value under key in the given section of the INI file. A null character is appended so
    ''' the marshalled text ends exactly at the value.
    ''' </summary>
    Public Shared Sub WIni(ByVal filename As String, ByVal Section As String, ByVal key As String, ByVal Value As String)
        Dim K As String
        K = Space(2048)
        K = Value + vbNullChar
        WritePrivateProfileString(Section, key, K, filename)
    End Sub

    ''' <summary>
    ''' Reads a key from the INI file, and the API returns idefault when the key is absent. The
    ''' 2048-space buffer is filled by the API with the text and a terminating null. InStr finds
    ''' that null and Mid keeps only what precedes it. For example, "abc" fills the buffer as "abc"
    ''' + null + spaces, Q is 4, and Mid(K,1,3) gives "abc". The result is trimmed.
    ''' </summary>
    Public Shared Function RIni(ByVal filename As String, ByVal Section As String, ByVal key As String, ByVal idefault As String) As String
        Dim Value, K As String
        Dim Q As Long
        RIni = ""
        K = Space(2048)
        GetPrivateProfileString(Section, key, idefault, K, 2048, filename)
        Q = InStr(K, vbNullChar)
        RIni = Trim(Mid(K, 1, Q - 1))
    End Function

    ''' <summary>
    ''' Builds an "And"-joined condition from a comma list of field names, with each name trimmed
    ''' and bracketed. Each value comes from objInfo.getInfoBase through ReturnValueSql. For
    ''' example, "Id, Code" gives "[Id]=v1 And [Code]=v2".
    ''' </summary>
    Public Shared Function MakeOnlyidString(ByVal objInfo As Object, ByVal sOnlyid As String) As String
        Dim sSql As String
        sSql = ""
        Dim sOneField As String = ""
        Dim sAllField As String = ""
        Dim aFieldList() As String = sOnlyid.Split(",")
        For Each sOneField In aFieldList
            Dim vInfo As InfoBase = objInfo.getInfoBase(sOneField.Trim)
            sAllField += "[" & Trim(sOneField) & "]=" & ReturnValueSql(vInfo) & " And "
        Next
        If sAllField.Length > 0 Then
            ' Removes the final five-character " And " left by the loop.
            sAllField = Mid$(sAllField, 1, sAllField.Length - 5)
        End If
        Return sAllField
    End Function
    ''' <summary>
    ''' Builds an INSERT for objInfo.Tablename from its public properties. Only properties for which
    ''' getInfobase returns an InfoBase become columns, and names in sNoInsert are skipped with a
    ''' case-insensitive match. Columns and values are appended in parallel, so their positions
    ''' always line up. ONLYID gets special handling: with sOnlyidList, it receives the concatenated
    ''' values of the listed fields; with sOnlyid, it receives that quoted string instead.
    ''' </summary>
    Public Shared Function MakeDbInsert(ByVal objInfo As Object, ByVal sOnlyid As String, ByVal sOnlyidList As String, ByVal sNoInsert As String) As String
        Dim vInfo As InfoBase
        Dim sSql As String
        sSql = ""
        Dim s1 As String, s2 As String
        Dim fieldvalues As String = ""
        Dim OnlyidValue As String
        OnlyidValue = ""
        s1 = ""
        s2 = ""
        Dim aFieldList() As PropertyInfo = objInfo.GetType().GetProperties()
        sSql = "Insert into " + objInfo.Tablename + " ("
        Dim aField As PropertyInfo
        For Each aField In aFieldList
            vInfo = objInfo.getInfobase(aField.Name)
            If vInfo Is Nothing = False Then
                Dim bCheck As Boolean
                bCheck = True
                If sNoInsert Is Nothing = False Then
                    bCheck = Not CheckIU(aField.Name, sNoInsert)
                End If
                If bCheck = True Then
                    sSql += "[" + aField.Name + "],"
                    s2 = ReturnValueSql(vInfo)
                    ' Listed fields are concatenated in property order. For example, A="x" and
                    ' B="7" give "x7". ONLYID gets a placeholder because its own property may be
                    ' reached before the fields it is built from.
                    If sOnlyidList Is Nothing = False Then
                        If checkInlist(sOnlyidList, aField.Name) = True Then
                            OnlyidValue += CVT(objInfo.GetValue(aField.Name))

                        End If
                        If UCase(aField.Name) = "ONLYID" Then
                            s2 = "<ONLYID>"
                        End If
                    End If
                    ' Checked after the list branch, so an explicit sOnlyid overrides the
                    ' placeholder.
                    If sOnlyid Is Nothing = False Then
                        If UCase(aField.Name) = "ONLYID" Then
                            s2 = CsV(CVT(sOnlyid))
                        End If
                    End If
                    fieldvalues += s2 + ","
                End If
            End If
        Next
        ' Both the column list and the value list end with a comma, which is dropped here.
        sSql = Mid(sSql, 1, sSql.Length - 1)
        fieldvalues = Mid(fieldvalues, 1, fieldvalues.Length - 1)
        sSql += ") Values (" + fieldvalues + ")"
        If sOnlyidList Is Nothing = False Then
            ' The placeholder is replaced only now, when every listed field has been read. For
            ' example, it becomes 'x7'.
            sSql = Replace(sSql, "<ONLYID>", CsV(OnlyidValue))
        End If
        Return sSql
    End Function
    ''' <summary>
    ''' Builds an UPDATE whose Set clause lists only properties whose InfoBase reports
    ''' isChangedCurrent, minus names in sNoUpDate. A non-Nothing sUpdateString replaces the
    ''' generated Set text completely. The WHERE clause comes from sWhereFieldList through
    ''' MakeOnlyidString, or from sWhereSql.
    ''' </summary>
    Public Shared Function MakeDbUpdate(ByVal objInfo As Object, ByVal sUpdateString As String, ByVal sWhereFieldList As String, ByVal sNoUpDate As String, ByVal sWhereSql As String) As String
        Dim vInfo As InfoBase
        Dim sSql As String
        sSql = ""
        Dim s As String, s1 As String, s2 As String
        Dim s3 As String = ""
        Dim s4 As String = ""
        Dim s5 As String = ""
        Dim s6 As String = ""
        Dim bCheckChanged As Boolean = False
        Dim aFieldList() As PropertyInfo = objInfo.GetType().GetProperties()
        sSql = "Update " + objInfo.TableName + " Set "
        Dim aField As PropertyInfo
        For Each aField In aFieldList

            vInfo = objInfo.getinfoBase(aField.Name)
            If vInfo Is Nothing = False Then
                ' The SQL value is formatted for every mapped property, though it is appended only
                ' for changed ones.
                s2 = ReturnValueSql(vInfo)
                Dim bCheck As Boolean
                If vInfo.isChangedCurrent() Then
                    bCheck = True
                Else
                    bCheck = False
                End If
                If bCheck Then
                    If sNoUpDate Is Nothing = False Then
                        bCheck = Not CheckIU(aField.Name, sNoUpDate)
                    End If
                End If
                If bCheck Then
                    bCheckChanged = True
                    s3 += "[" + aField.Name + "]=" + s2 + ","
                End If
            End If
        Next
        If sWhereFieldList Is Nothing = False Then
            s4 = MakeOnlyidString(objInfo, sWhereFieldList)
        End If
        If sUpdateString Is Nothing Then
            If s3.Length > 0 Then
                sSql += Mid$(s3, 1, s3.Length - 1)
            End If
        Else
            sSql += sUpdateString
        End If
        ' If the field list produced conditions, they win and sWhereSql is ignored. " Where " is
        ' prefixed only when the text lacks "WHERE" in any case. When the field list is empty,
        ' sWhereSql is used: "Id=3" becomes " Where Id=3", while "where Id=3" becomes " where
        ' Id=3".
        If sWhereSql Is Nothing = False Then
            If UCase(s4).Contains("WHERE") = False And s4 <> "" Then
                s4 = " Where " + s4
            ElseIf s4 = "" Then
                s4 = " " + sWhereSql
                If UCase(sWhereSql).Contains("WHERE") = False And sWhereSql.Trim <> "" Then
                    s4 = " Where " + sWhereSql
                End If
            End If
        Else
            If s4 <> "" Then
                s4 = " Where " + s4
            End If
        End If
        ' With no changed field the result is "", even when sUpdateString was supplied. Callers
        ' can test for "" to skip the statement.
        If bCheckChanged = False Then Return ""
        sSql += s4
        Return sSql
    End Function
    ''' <summary>
    ''' Matches sCheck against list items case-insensitively and exactly. The split uses only the
    ''' first character of sSplit, and items are not trimmed, so "A, B" does not match "B". A blank
    ''' list gives False.
    ''' </summary>
    Private Shared Function checkInlist(ByVal sList As String, ByVal sCheck As String, Optional ByVal sSplit As String = ",") As Boolean
        If sList.Trim = "" Then
            Return False
        End If
        Dim aList() As String = sList.Split(CChar(sSplit))
        Dim sOne As String
        For Each sOne In aList
            If UCase$(sOne) = UCase$(sCheck) Then
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Used for both the no-insert list and the no-update list.
    ''' </summary>
    Private Shared Function CheckIU(ByVal sName As String, ByVal sNoInsertList As String, Optional ByVal sSplit As String = ",") As Boolean
        Return checkInlist(sNoInsertList, sName, sSplit)
    End Function

    ''' <summary>
    ''' Values whose mustType is "V" come back as text through CVT. Any other type goes through CNT,
    ''' which yields 0 for non-numeric values.
    ''' </summary>
    Public Shared Function ReturnValue(ByVal oValue As InfoBase) As String
        Dim sValue As String
        If oValue Is Nothing Then
            Return ""
        End If
        sValue = ""
        Select Case oValue.mustType
            Case "V"
                sValue = CVT(oValue.value)
            Case Else
                sValue = CNT(oValue.value)
        End Select
        Return sValue
    End Function
    ''' <summary>
    ''' Formatting is left entirely to InfoBase.toSqlString. A missing InfoBase yields "", which
    ''' leaves "[name]=" in the caller's SQL.
    ''' </summary>
    Public Shared Function ReturnValueSql(ByVal oValue As InfoBase, Optional ByVal dOldValue As Boolean = False) As String
        If oValue Is Nothing Then
            Return ""
        End If
        Dim sValue As String
        sValue = ""
        sValue = oValue.toSqlString
        Return sValue
    End Function

    ''' <summary>
    ''' Works like MakeOnlyidString, but walks properties in reflection order and matches list names
    ''' trimmed and case-insensitively. Names are not bracketed, and " Where " is prefixed. List
    ''' names with no matching property are dropped.
    ''' </summary>
    Public Shared Function GetWhereByFields(ByVal objInfo As Object, ByVal sOnlyidList As String) As String
        Dim vInfo As InfoBase
        Dim sSql As String
        sSql = ""
        Dim sAllField As String = ""
        Dim aFieldList() As PropertyInfo = objInfo.GetType.GetProperties()
        For Each aField As PropertyInfo In aFieldList
            If sOnlyidList Is Nothing = False AndAlso Array.Exists(sOnlyidList.Split(","c), Function(x As String) UCase(x.Trim) = UCase(aField.Name)) Then
                vInfo = objInfo.getInfoBase(aField.Name)
                sAllField += aField.Name + "=" + ReturnValueSql(vInfo) + " And "
            End If
        Next
        If sAllField.Length > 0 Then
            sAllField = Mid$(sAllField, 1, sAllField.Length - 5)
            sAllField = " Where " + sAllField
        End If
        Return sAllField
    End Function
    ''' <summary>
    ''' Pairs the i-th field with the i-th value by position, with values inserted as given and
    ''' unquoted. For example, "a,b" and "1,2" give " Where a=1 And b=2". A missing value becomes
    ''' "".
    ''' </summary>
    Public Shared Function GetSelectWhere(ByVal sFieldList As String, ByVal sValueList As String) As String
        Dim i As Short
        Dim icount As Short
        Dim kk As String
        Dim sAllField As String = ""
        kk = ""
        i = 1

        icount = 0
        icount = getall(sFieldList, ",")
        While i <= icount
            sAllField += Getstring(sFieldList, i, ",", "V") + "=" + Getstring(sValueList, i, ",", "V") + " And "
            i = i + 1
        End While
        If sAllField.Length > 0 Then
            sAllField = Mid$(sAllField, 1, sAllField.Length - 5)
            sAllField = " Where " + sAllField
        End If
        Return sAllField
    End Function
    ''' <summary>
    ''' Wraps the value in single quotes after deleting every single quote, rather than doubling it.
    ''' For example, "O'Neil" becomes "'ONeil'", and Nothing becomes "''".
    ''' </summary>
    Public Shared Function CsV(ByVal o As Object) As String
        Dim s As String
        If o Is Nothing Then
            s = ""
        Else
            s = o
        End If
        s = "'" + Replace(s, "'", "") + "'"
        Return s
    End Function
    ''' <summary>
    ''' Maps DBNull and Nothing to "" and returns any other object unchanged as Object.
    ''' </summary>
    Public Shared Function CVT(ByVal sCheck As Object)
        If IsDBNull(sCheck) Or IsNothing(sCheck) Then
            Return ""
        End If
        Return sCheck
    End Function
    ''' <summary>
    ''' Non-numeric input gives 0. Numeric input is returned as the original object, not converted.
    ''' </summary>
    Public Shared Function CNT(ByVal sCheck As Object)
        If IsNumeric(sCheck) = False Then
            Return 0
        End If
        If IsDBNull(sCheck) Or IsNothing(sCheck) Then
            Return 0
        End If
        Return sCheck
    End Function
    ''' <summary>
    ''' Counts successive Cpart1...Cpart2 pairs using a case-insensitive search. InStr returns 0 on
    ''' a miss, so "position minus delimiter length = 0" detects the end. For example, "[a][b]" with
    ''' "[" and "]" gives 2.
    ''' </summary>
    Private Shared Function GetAllPart(ByVal CString As String, ByVal Cpart1 As String, ByVal Cpart2 As String) As Integer
        Dim labe1, labe2, labe3 As Integer
        Dim irecord As Integer
        Dim CStringLen As Integer
        Dim cp1 As Integer
        Dim cp1L, cp2L As Integer
        CStringLen = 0
        CStringLen = Len(CString)
        cp1L = Len(Cpart1)
        cp2L = Len(Cpart2)
        irecord = 0
        If InStr(1, CString, Cpart1, CompareMethod.Text) = 0 Or InStr(1, CString, Cpart2, CompareMethod.Text) = 0 Then
            GetAllPart = 0
            Exit Function
        End If
        cp1 = 1
        labe1 = 1
        Do While labe1 <> 0
            cp1 = InStr(cp1, CString, Cpart1, CompareMethod.Text) + cp1L
            If cp1 - cp1L = 0 Then
                labe1 = 0
            Else
                cp1 = InStr(cp1, CString, Cpart2, CompareMethod.Text) + cp2L
                If cp1 - cp2L = 0 Then
                    labe1 = 0
                Else
                    irecord = irecord + 1
                End If
            End If
        Loop
        GetAllPart = irecord
    End Function
    ''' <summary>
    ''' Returns the text between the delimiters of the Nwz-th pair, counting from 1, or Cdefault if
    ''' there is no such pair. For example, "[a][bc]" with Nwz=2 gives "bc". K marks the character
    ''' after Cpart1, and K1 marks the start of Cpart2.
    ''' </summary>
    Private Shared Function GetPartnew(ByVal CString As String, ByVal Nwz As Integer, ByVal Cpart1 As String, ByVal Cpart2 As String, ByVal Cdefault As String) As String
        Dim labe1 As Integer
        Dim K, K1 As Integer
        Dim irecord As Integer
        Dim CStringLen As Integer
        Dim cp1 As Integer
        Dim cp1L, cp2L As Integer
        GetPartnew = Cdefault
        CStringLen = 0
        irecord = 1
        CStringLen = Len(CString)
        cp1L = Len(Cpart1)
        cp2L = Len(Cpart2)
        If InStr(1, CString, Cpart1, CompareMethod.Text) = 0 Or InStr(1, CString, Cpart2, CompareMethod.Text) = 0 Then
            GetPartnew = Cdefault
            Exit Function
        End If
        cp1 = 1
        labe1 = 1
        Do While labe1 <> 0
            cp1 = InStr(cp1, CString, Cpart1, CompareMethod.Text) + cp1L
            If cp1 - cp1L = 0 Then
                labe1 = 0
            Else
                K = cp1
                cp1 = InStr(cp1, CString, Cpart2, CompareMethod.Text) + cp2L
                If cp1 - cp2L = 0 Then
                    labe1 = 0
                Else
                    K1 = cp1 - cp2L
                    If irecord = Nwz Then
                        GetPartnew = Mid$(CString, K, K1 - K)
                    End If
                    irecord = irecord + 1
                End If
            End If
        Loop
    End Function
    ''' <summary>
    ''' Returns the ntime-th piece (1-based) after splitting on the whole string cen. An empty or
    ''' out-of-range piece gives "" for "V", "0" for "N" and "9999-12-01" for "D". For example,
    ''' ("a,,c",2,",","N") gives "0".
    ''' </summary>
    Public Shared Function Getstring(ByVal CString As String, ByVal ntime As Integer, ByVal cen As String, ByVal nn As String) As String
        Dim a As Integer = 0
        Dim k As String() = Nothing
        Dim b As String = ""
        k = CString.Split(New String() {cen}, StringSplitOptions.None)
        For Each j As String In k
            a += 1
            If a = ntime Then
                b = j
                Exit For
            End If
        Next
        If b = "" Then
            If nn = "V" Then
                Return ""
            End If
            If nn = "N" Then
                Return "0"
            End If
            If nn = "D" Then
                Return "9999-12-01"
            End If
        End If
        Return b
    End Function
    ''' <summary>
    ''' Counts pieces by turning cset into "@" and splitting, so any "@" already in the text also
    ''' counts as a separator. For example, "a@b,c" gives 3. Blank input gives 0.
    ''' </summary>
    Public Shared Function getall(ByVal CString As String, ByVal cset As String) As Integer
        If CString.Trim.Length <= 0 Then Return 0
        Dim iss As String = Replace(CString, cset, "@")
        Return iss.Split("@").Length
    End Function
#Region "表单常用常量定义"
    ''' <summary>
    ''' chgMode is 0, so a variable of this type that is never assigned starts as chgMode.
    ''' </summary>
    Public Enum e_me_Mode
        '实体事件
        chgMode = 0
        newMode = 1
        delMode = 2
        Null = 3
        User1 = 4
        User2 = 5
        User3 = 6
    End Enum
#End Region
End Class
