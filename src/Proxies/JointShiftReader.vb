Friend NotInheritable Class JointShiftReader
    ''' <summary>
    ''' Returns the given Last's NoThimble value, read as a Double.
    ''' </summary>
    Friend Shared Function Read(o As Last) As Double
        Return o.NoThimble
    End Function
End Class
