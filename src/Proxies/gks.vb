''' <summary>
''' Returns the Insert's DMmCSmAngle angular dimension, the value gkr writes.
''' </summary>
Friend NotInheritable Class gks
    Friend Shared Function ahrm(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DMmCSmAngle
    End Function
End Class
