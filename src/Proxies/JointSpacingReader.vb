Friend NotInheritable Class JointSpacingReader
    ''' <summary>
    ''' Returns the given Last's DistanceBetweenDiscs value as a Double.
    ''' </summary>
    Friend Shared Function Read(o As Last) As Double
        Return o.DistanceBetweenDiscs
    End Function
End Class
