''' <summary>
''' Stores a dimension in DCASTCmpCPa, which SideDimensionReader reads back.
''' </summary>
Friend NotInheritable Class SideDimensionSetter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCASTCmpCPa = value
    End Sub
End Class
