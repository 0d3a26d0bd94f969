''' <summary>
''' Returns the IncludeThongSlot flag of a Last; the three functions are interchangeable and read
''' nothing else.
''' </summary>
Friend NotInheritable Class CurveCheck
    Friend Shared Function IsActive(l As Last) As Boolean
        Return l.IncludeThongSlot
    End Function
    Friend Shared Function Read(l As Last) As Boolean
        Return l.IncludeThongSlot
    End Function
    Friend Shared Function wgq(l As Last) As Boolean
        Return l.IncludeThongSlot
    End Function
End Class
