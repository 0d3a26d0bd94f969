''' <summary>
''' Returns the Insert's DMlCSmAngle angular dimension, the counterpart of gjr's setter.
''' </summary>
Friend NotInheritable Class gjs
    Friend Shared Function ahpm(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DMlCSmAngle
    End Function
End Class
