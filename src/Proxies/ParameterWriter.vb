''' <summary>
''' Write, vvw and Apply can be used interchangeably: each assigns value to the IncludeThongSlot
''' property of the Last and does nothing else.
''' </summary>
Friend NotInheritable Class ParameterWriter
    Friend Shared Sub Write(l As Last, value As Boolean)
        l.IncludeThongSlot = value
    End Sub
    Friend Shared Sub vvw(l As Last, value As Boolean)
        l.IncludeThongSlot = value
    End Sub
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Boolean)
        l.IncludeThongSlot = value
    End Sub
End Class
