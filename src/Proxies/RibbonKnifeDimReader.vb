''' <summary>
''' Returns the Insert's DA3CSmAngle angular dimension; RibbonKnifeDimWriter sets it.
''' </summary>
Friend NotInheritable Class RibbonKnifeDimReader
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DA3CSmAngle
    End Function
End Class
