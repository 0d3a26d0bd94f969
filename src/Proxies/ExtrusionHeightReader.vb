''' <summary>
''' GetHeight returns the Bottom's SupportPlateThickness as a Double.
''' </summary>
Friend NotInheritable Class ExtrusionHeightReader
    Friend Shared Function GetHeight(o As Bottom) As Double
        Return o.SupportPlateThickness
    End Function
End Class
