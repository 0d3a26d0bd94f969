''' <summary>
''' Returns the Bottom's WedgeFrontEdgeThickness value unchanged, with no conversion.
''' </summary>
Friend NotInheritable Class WedgeSoleReader
    Friend Shared Function GetWedgeValue(o As Bottom) As Double
        Return o.WedgeFrontEdgeThickness
    End Function
End Class
