''' <summary>
''' Returns a Bottom's SupportPlateThickness as the flat value, with no conversion.
''' </summary>
Friend NotInheritable Class FlatSoleReader
    Friend Shared Function GetFlatValue(o As Bottom) As Double
        Return o.SupportPlateThickness
    End Function
End Class
