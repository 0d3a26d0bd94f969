' Gates a licensed operation on a remaining-use counter held through the SKM.V3 Web API client,
' and turns text parameters into numbers. Both license functions read a value through
' SingletonHolder573 and map it to one of three product ids. They then read a key from stored
' data, list the data objects on that key and inspect the named object's integer counter.
' ValidateLicensedObject consumes one use by decrementing the counter, while ComputeStatusCode
' only reports it. The parsers strip one trailing suffix character and return a table default for
' empty or sentinel text, and two of them rescale by a ratio of table values.
Imports System.Runtime.InteropServices
Imports SKM.V3
Imports SKM.V3.Models

Partial Module BrepOperations

    Private _commandEventsHooked As Boolean = False

    <DllImport("user32.dll", EntryPoint:="PostMessage", SetLastError:=True)>
    Private Function PostMessage(ByVal hWnd As IntPtr, ByVal msg As UInteger, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Boolean
    End Function

    Friend Function ValidateLicensedObject(objectName As String) As Boolean
        Dim token As String
        Dim productId As Integer
        Dim licensedObject As DataObject
        Dim remaining As Integer
        Dim version As String = SingletonHolder573.GetText(SingletonHolder455.GetInstance())
        ' A value outside the three accepted strings skips all network access, and the result is
        ' just whether it equals a fourth string.
        If version <> StringTable.GetString(69177) AndAlso version <> StringTable.GetString(69174) AndAlso version <> StringTable.GetString(69135) Then
            Return version = StringTable.GetString(69146)
        End If
        token = StringTable.GetString(69151)
        If version = StringTable.GetString(69174) Then
            ' Each accepted value selects its own product id from DataTables entries 20 to 22, and
            ' that id is used for both the listing and the decrement.
            productId = DataTables.GetInt(20)
        ElseIf version = StringTable.GetString(69177) Then
            productId = DataTables.GetInt(21)
        ElseIf version = StringTable.GetString(69135) Then
            productId = DataTables.GetInt(22)
        End If
        Dim keyValue As String
        Try
            keyValue = DataClient.ReadValue(ByteSource.GetData(SingletonHolder455.GetInstance()), StringTable.GetString(69032))
        Catch ex As Exception
            ' A failure to read the key returns False silently, with no message box, unlike the
            ' missing-object and empty-counter cases below.
            Return False
        End Try
        ' The listing filters by Contains, so it can match several objects, and the lookup by
        ' objectName then picks one.
        Dim result As ListOfDataObjectsResult = SKM.V3.Methods.Data.ListDataObjects(token, New ListDataObjectsToKeyModel With {.Contains = objectName, .Key = keyValue, .ProductId = productId})
        licensedObject = result.DataObjects.Get(objectName)
        If licensedObject Is Nothing Then
            MsgBox(StringTable.GetString(69031) & objectName & StringTable.GetString(69051), MsgBoxStyle.OkOnly, StringTable.GetString(69047))
            Return False
        End If
        remaining = licensedObject.IntValue
        ' A counter of zero or below is rejected with the same message as a missing object.
        If Not (remaining > 0) Then
            MsgBox(StringTable.GetString(69031) & objectName & StringTable.GetString(69051), MsgBoxStyle.OkOnly, StringTable.GetString(69047))
            Return False
        End If
        ' One use is consumed on the server, and the function's result is the call's result, so a
        ' failed decrement returns False even after the checks passed.
        Return licensedObject.DecrementIntValue(token, 1, New LicenseKey With {.Key = keyValue, .ProductId = productId}, True, 0)
    End Function

    Friend Function ComputeStatusCode(objectName As String) As Integer
        Dim token As String
        Dim productId As Integer
        Dim licensedObject As DataObject
        Dim remaining As Integer
        Dim version As String = SingletonHolder573.GetText(SingletonHolder455.GetInstance())
        If version <> StringTable.GetString(68949) AndAlso version <> StringTable.GetString(68770) AndAlso version <> StringTable.GetString(68795) Then
            ' CInt of a Boolean yields -1 for True and 0 for False, so callers must treat any
            ' nonzero value as allowed rather than testing for 1.
            Return CInt(version = StringTable.GetString(68790))
        End If
        token = StringTable.GetString(68747)
        If version = StringTable.GetString(68770) Then
            productId = DataTables.GetInt(20)
        ElseIf version = StringTable.GetString(68949) Then
            productId = DataTables.GetInt(21)
        ElseIf version = StringTable.GetString(68795) Then
            productId = DataTables.GetInt(22)
        End If
        Dim keyValue As String
        Try
            keyValue = DataClient.ReadValue(ByteSource.GetData(SingletonHolder455.GetInstance()), StringTable.GetString(68804))
        Catch ex As Exception
            Return 0
        End Try
        Dim result As ListOfDataObjectsResult = SKM.V3.Methods.Data.ListDataObjects(token, New ListDataObjectsToKeyModel With {.Contains = objectName, .Key = keyValue, .ProductId = productId})
        licensedObject = result.DataObjects.Get(objectName)
        If licensedObject Is Nothing Then
            MsgBox(StringTable.GetString(68819) & objectName & StringTable.GetString(68823), MsgBoxStyle.OkOnly, StringTable.GetString(68643))
            Return 0
        End If
        remaining = licensedObject.IntValue
        If Not (remaining > 0) Then
            MsgBox(StringTable.GetString(68819) & objectName & StringTable.GetString(68823), MsgBoxStyle.OkOnly, StringTable.GetString(68643))
            Return 0
        End If
        ' The count is returned without consuming anything; for example, a counter of 5 returns 5
        ' and stays at 5.
        Return remaining
    End Function

    Friend Function ParseNumberOrDefault(thongSoRaw As String, defaultValue As Double) As Double
        ' Only truly empty input yields defaultValue; input that becomes empty after the suffix is
        ' stripped falls through to table entry 13 instead.
        If thongSoRaw = "" Then Return defaultValue
        If thongSoRaw <> "" Then
            Dim suffix As String = thongSoRaw.Substring(thongSoRaw.Length - 1, 1)
            If suffix = StringTable.GetString(68726) Then thongSoRaw = thongSoRaw.Substring(0, thongSoRaw.Length - 1)
        End If
        If thongSoRaw = "" Or thongSoRaw = StringTable.GetString(68673) Then Return DataTables.GetDouble(13)
        ' Numeric text is scaled by entry 31 divided by entry 32, so "10" gives 10 × t31 / t32.
        ' CDbl follows the current culture and throws on non-numeric text.
        Return CDbl(thongSoRaw) * DataTables.GetDouble(31) / DataTables.GetDouble(32)
    End Function

    Friend Function ParseMeasurement(thongSoRaw As String) As Double
        If thongSoRaw <> "" Then
            Dim suffix As String = thongSoRaw.Substring(thongSoRaw.Length - 1, 1)
            ' Either of two suffix characters is accepted, but only one trailing character is ever
            ' removed.
            If suffix = StringTable.GetString(68578) Or suffix = StringTable.GetString(68448) Then
                thongSoRaw = thongSoRaw.Substring(0, thongSoRaw.Length - 1)
            End If
        End If
        If thongSoRaw = "" Or thongSoRaw = StringTable.GetString(68455) Then Return DataTables.GetDouble(13)
        Return CDbl(thongSoRaw)
    End Function

    Friend Function ParseScaledValue(thongSoRaw As String) As Double
        If thongSoRaw <> "" Then
            Dim suffix As String = thongSoRaw.Substring(thongSoRaw.Length - 1, 1)
            If suffix = StringTable.GetString(68224) Or suffix = StringTable.GetString(68350) Then
                thongSoRaw = thongSoRaw.Substring(0, thongSoRaw.Length - 1)
            End If
        End If
        If thongSoRaw = "" Or thongSoRaw = StringTable.GetString(67455) Then Return DataTables.GetDouble(13)
        ' The scaling is the same as in ParseNumberOrDefault, but empty input returns table entry
        ' 13 rather than a caller-supplied default.
        Return CDbl(thongSoRaw) * DataTables.GetDouble(31) / DataTables.GetDouble(32)
    End Function

    Friend Function ParseIntegerValue(thongSoRaw As String) As Integer
        ' No suffix is stripped here, and CInt rounds fractional text to the nearest even integer,
        ' so "2.5" becomes 2.
        If thongSoRaw = "" Or thongSoRaw = StringTable.GetString(67453) Then Return 0
        Return CInt(thongSoRaw)
    End Function
End Module
