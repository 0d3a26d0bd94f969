''' <summary>
''' Returns the BLCW Brep of the given Last as the property yields it.
''' </summary>
Friend NotInheritable Class HeelLayerReader
    Friend Shared Function GetLayer(o As Last) As Rhino.Geometry.Brep
        Return o.BLCW
    End Function
End Class
