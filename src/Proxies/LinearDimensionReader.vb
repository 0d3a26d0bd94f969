''' <summary>
''' Read and GetValue both return DCASTCmpCPp of the given Last, which is the field
''' LinearDimensionSetter writes.
''' </summary>
Friend NotInheritable Class LinearDimensionReader
    Friend Shared Function Read(o As Last) As Rhino.Geometry.LinearDimension
        Return o.DCASTCmpCPp
    End Function
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.LinearDimension
        Return o.DCASTCmpCPp
    End Function
End Class
