''' <summary>
''' Sets the Insert's DA3CSmAngle angular dimension, which RibbonKnifeDimReader reads.
''' </summary>
Friend NotInheritable Class RibbonKnifeDimWriter
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.AngularDimension)
        o.DA3CSmAngle = value
    End Sub
End Class
