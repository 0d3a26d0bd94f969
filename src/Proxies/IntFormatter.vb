Friend NotInheritable Class IntFormatter
    ' The labels take the number as text (Insert.BuildFeatures builds under Option Strict On).
    Friend Shared Function Format(value As Object) As String
        Return CStr(CInt(value))
    End Function
    Friend Shared Function ToInteger(value As Object) As Integer
        Return CInt(value)
    End Function
    Friend Shared Function ToText(value As Object) As Integer
        Return CInt(value)
    End Function
    Friend Shared Function uvl(value As Object) As Integer
        Return CInt(value)
    End Function
End Class

