Friend NotInheritable Class JointDistanceReader
    ''' <summary>
    ''' Returns the given Last's DistanceOfRotationCenterFromBottom value as a Double.
    ''' </summary>
    Friend Shared Function Read(o As Last) As Double
        Return o.DistanceOfRotationCenterFromBottom
    End Function
End Class
