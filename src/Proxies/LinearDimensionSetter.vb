''' <summary>
''' Assign stores the dimension in DCASTCmpCPp, the field that LinearDimensionReader returns.
''' </summary>
Friend NotInheritable Class LinearDimensionSetter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCASTCmpCPp = value
    End Sub
End Class
