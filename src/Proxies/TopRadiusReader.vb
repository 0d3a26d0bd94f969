''' <summary>
''' Returns the last's UpperWasherCavityRadius through the method named wue.
''' </summary>
Friend NotInheritable Class TopRadiusReader
    Friend Shared Function wue(o As Last) As Double
        Return o.UpperWasherCavityRadius
    End Function
End Class
