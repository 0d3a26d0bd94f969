''' <summary>
''' Returns True when two Guids differ by value, the opposite of GuidComparer's answer.
''' </summary>
Friend NotInheritable Class GuidInequalityCheck
    Friend Shared Function Invoke(a As Guid, b As Guid) As Boolean
        Return a <> b
    End Function
End Class
