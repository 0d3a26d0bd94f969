Friend NotInheritable Class BottomProfileReader
    ''' <summary>
    ''' Returns the Bottom's SoleWallThicknessOffset as a Double.
    ''' </summary>
    Friend Shared Function Invoke(o As Bottom) As Double
        Return o.SoleWallThicknessOffset
    End Function
End Class
