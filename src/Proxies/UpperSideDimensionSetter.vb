''' <summary>
''' Assigns a linear dimension to the last's DCASTCmaCPa, which UpperSideDimensionReader reads.
''' </summary>
Friend NotInheritable Class UpperSideDimensionSetter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCASTCmaCPa = value
    End Sub
End Class
