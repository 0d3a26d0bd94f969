''' <summary>
''' Returns the Insert's DA3CSlAngle angular dimension; RibbonHeadKnifeDimWriter sets it.
''' </summary>
Friend NotInheritable Class RibbonHeadKnifeDimReader
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DA3CSlAngle
    End Function
End Class
