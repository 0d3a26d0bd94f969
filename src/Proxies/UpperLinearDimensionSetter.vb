''' <summary>
''' Assigns a linear dimension to the last's DCASTCmaCPp, which UpperLinearDimensionReader reads.
''' </summary>
Friend NotInheritable Class UpperLinearDimensionSetter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCASTCmaCPp = value
    End Sub
End Class
