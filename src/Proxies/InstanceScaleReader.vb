''' <summary>
''' Returns the OverallLastLength of the given Last as a Double.
''' </summary>
Friend NotInheritable Class InstanceScaleReader
    Friend Shared Function Read(l As Last) As Double
        Return l.OverallLastLength
    End Function
End Class
