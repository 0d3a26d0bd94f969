''' <summary>
''' Sets DA3CSlAngle, the angular dimension that RibbonHeadKnifeDimReader returns.
''' </summary>
Friend NotInheritable Class RibbonHeadKnifeDimWriter
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.AngularDimension)
        o.DA3CSlAngle = value
    End Sub
End Class
